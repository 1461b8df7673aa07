' Imports employee records from a semicolon-separated text file and saves each one as a new
' employee with a one-year contract. BtnBrowse_Click drives the import: it checks the path, then
' FillDatamployees rebuilds the empty Tb table, then ReadFileSql fills it from the file, then
' MoveRow moves to the last row. Tb is bound to DataGridView1, so the grid shows the imported
' rows. BtnOkDevice_Click reads the grid, not Tb. For each row it calls SAVERECORD, which inserts
' the employee and then calls SAVERECORDCON to insert that employee's contract.
Option Compare Text
Imports Classes
Imports System.Data.SqlClient

Public Class FrmImportEmployees
    ''' <summary>
    ''' Helper object shared by every method here, used for messages, account and record numbers,
    ''' date conversion and the transfer log.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the "EmployeesDetails" table. FillDatamployees clears and refills it, ReadFileSql adds
    ''' the file's rows to it, and both bind it to the grid.
    ''' </summary>
    Private Tb As New Data.DataSet
    Private Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder
    Private Sub FrmImportEmployees_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub
    ''' <summary>
    ''' Loads the EmployeesDetails columns the import needs, plus a computed Salary column fixed at
    ''' 0, into Tb's "EmployeesDetails" table and binds it to the grid. Clearing first means each
    ''' new browse replaces rows from an earlier import instead of adding to them. Any failure is
    ''' caught and the grid keeps what it showed before.
    ''' </summary>
    Private Sub FillDatamployees()
        Try

            Ad = New SqlClient.SqlDataAdapter("Select EmployeeCode,AccID,EmployeeNameA,EmployeeNameE,DOBGR,AddressA,Phone,Mobile,Email,PassportNo,ResidenceNo,0 as Salary  from EmployeesDetails Where EmployeeID=0", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)

            Tb.Clear()

            Ad.Fill(Tb, "EmployeesDetails")
            DataGridView1.DataSource = Tb.Tables("EmployeesDetails")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Makes Enter act like Tab, moving focus to the next control, and makes Escape close the form.
    ''' No value is returned, so the result is False and the key still goes through normal
    ''' processing.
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
    ''' Lets the user pick the file, then imports it into the grid. If the dialog is cancelled,
    ''' TxtPath keeps its earlier text, so a path left from a previous pick is read again.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click

        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.CSV)|*.CSV|All Files (*.*)|*.*"
        OpenFileDialog1.Title = "Import data from file CSV"

        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim FileToOpen As String = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString
        End If

        ' The table must be rebuilt before reading, because ReadFileSql adds rows to the table
        ' that FillDatamployees creates.
        If Validations1() Then
            FillDatamployees()
            ReadFileSql()

        End If
        ' Saving is only allowed when the grid holds rows after the import.
        If DataGridView1.Rows.Count > 0 Then
            BtnOkDevice.Enabled = True
        Else
            BtnOkDevice.Enabled = False
        End If
        MoveRow()
    End Sub
    ''' <summary>
    ''' Reads the file at TxtPath line by line into Tb while a wait form is shown. DoEvents lets
    ''' that form paint before the read starts, since the read runs on the UI thread. The first line
    ''' is skipped as a header.
    ''' </summary>
    Function ReadFileSql()
        Dim FrmPleaseWait As New FrmPleaseWait
        FrmPleaseWait.Show()
        System.Windows.Forms.Application.DoEvents()

        Dim ValueData() As String
        Try
            Dim reader As System.IO.StreamReader
            reader = System.IO.File.OpenText(TxtPath.Text)
            Dim text As String
            Dim i As Integer = 0
            Do
                text = reader.ReadLine()
                If Not IsNothing(text) Then
                    ' Fields are split on ";" even though the dialog filter says CSV. A data line
                    ' such as "E01;1201;...;2500" splits into 12 fields, numbered 0 to 11, which
                    ' map in order to the columns below.
                    ValueData = text.Split(";")

                    ' i is 0 only for the first line read, so that header line never becomes a
                    ' row.
                    If i <> 0 Then
                        ' A line with fewer than 12 fields throws when a missing index is read.
                        ' The new row has not been added yet, so the whole line is dropped and
                        ' reading goes on with the next line.
                        Try
                            Dim DR As DataRow = Tb.Tables("EmployeesDetails").NewRow()
                            DR("EmployeeCode") = ValueData(0)
                            DR("AccID") = ValueData(1)
                            DR("EmployeeNameA") = ValueData(2)
                            DR("EmployeeNameE") = ValueData(3)
                            DR("DOBGR") = ValueData(4)
                            DR("AddressA") = ValueData(5)
                            DR("Phone") = ValueData(6)
                            DR("Mobile") = ValueData(7)
                            DR("Email") = ValueData(8)
                            DR("PassportNo") = ValueData(9)
                            DR("ResidenceNo") = ValueData(10)
                            ' Val reads the leading number and ignores the rest. For example,
                            ' "2500.50" gives 2500.5, "1,200" gives 1, and "abc" gives 0.
                            DR("Salary") = Val(ValueData(11))

                            Tb.Tables("EmployeesDetails").Rows.Add(DR)
                        Catch ex As Exception
                        End Try
                    End If
                    i = 1
                End If
            Loop Until text Is Nothing
            reader.Close()
            FileClose(1)
            ' The table is bound again so the grid shows the rows that were added.
            DataGridView1.DataSource = Tb.Tables("EmployeesDetails")
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        FrmPleaseWait.Close()
    End Function

    ''' <summary>
    ''' Returns False and puts focus on the path box, after showing a message, when no file path has
    ''' been chosen. Otherwise it returns True.
    ''' </summary>
    Function Validations1() As Boolean

        Validations1 = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()
            Validations1 = False
            Exit Function
        Else
        End If

    End Function
    ''' <summary>
    ''' Makes the AccID cell of the last grid row current, which scrolls the grid to the end of the
    ''' import. An empty grid is skipped, and errors such as a missing column are caught.
    ''' </summary>
    Private Sub MoveRow()
        Try

            If (DataGridView1.Rows.Count > 0) Then
                DataGridView1.CurrentCell = DataGridView1("AccID", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BbtCancelDevice_Click(sender As Object, e As EventArgs) Handles BbtCancelDevice.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves every grid row, then disables the button so the same rows cannot be saved twice from
    ''' one import.
    ''' </summary>
    Private Sub BtnOkDevice_Click(sender As Object, e As EventArgs) Handles BtnOkDevice.Click
        If DataGridView1.Rows.Count > 0 Then
            SAVERECORD()
            MessageBox.Show("تم نقل البيانات الى الملف الحالي", "نقل البيانات")
            BtnOkDevice.Enabled = False
        Else
            BtnOkDevice.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Inserts one EmployeesDetails record per grid row over a single open connection. For each row
    ''' it first calls SaveAcc, then the insert, then SaveAllTransfer, then SAVERECORDCON. If the
    ''' connection fails to open, the error is not caught here and goes back to the caller.
    ''' </summary>
    Sub SAVERECORD()
        Dim MaxAccountNo As String
        Dim SqlConn As New SqlClient.SqlConnection
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim sqlcmd As New SqlClient.SqlCommand
        sqlcmd.Connection = SqlConn
        sqlcmd.CommandType = CommandType.Text
        Dim i As Integer

        Try
            sqlcmd.CommandText = "INSERT INTO dbo.EmployeesDetails  (EmployeeCode,EmployeeNameA,EmployeenameE,GenderID,DOBHI,DOBGR,ReligionID,BloodType," &
             " Qualification,Major,Nationality, MaritalStatus,Dependents," &
             " AddressA,AddressE,	 Phone,	 Mobile,Email, SponsorName,	 SponsorPhone," &
             " SponsorAddress,ProfessionsID,BranchID,ResidenceNo,PassportNo,ChType,DepartmentID,Manager,HireDate,CategoryID,JObID,Status," &
             " BankName ,BankAccountNo,AccID,AccIDDe,AccIDE,AccIDO,AccIDL,CostCenterID,Passwords)" &
             " VALUES (@EmployeeCode,@EmployeeNameA,@EmployeenameE,@GenderID,@DOBHI,@DOBGR,@ReligionID,@BloodType," &
             " @Qualification,@Major,@Nationality, @MaritalStatus,@Dependents," &
             " @AddressA,@AddressE,	 @Phone,	 @Mobile,@Email, @SponsorName,	 @SponsorPhone," &
             " @SponsorAddress,@ProfessionsID,@BranchID,@ResidenceNo,@PassportNo,@ChType,@DepartmentID,@Manager,@HireDate,@CategoryID,@JObID,@Status," &
             " @BankName ,@BankAccountNo,@AccID,@AccIDDe,@AccIDE,@AccIDO,@AccIDL,@CostCenterID,@Passwords)"
            ' The 41 parameters are set later by position, 0 to 40. Their order here must match
            ' those index assignments exactly, or values land in the wrong columns.
            sqlcmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@EmployeeNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@EmployeeNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@GenderID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@DOBHI", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@DOBGR", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@ReligionID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@BloodType", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Qualification", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Major", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Nationality", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@MaritalStatus", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Dependents", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@AddressA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@AddressE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Email", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@SponsorName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@SponsorPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@SponsorAddress", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@ProfessionsID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@BranchID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@ResidenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@PassportNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@ChType", SqlDbType.Bit).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@DepartmentID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Manager", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@HireDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@CategoryID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@JObID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Status", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@BankName", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@BankAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@AccIDDe", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@AccIDE", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@AccIDO", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@AccIDL", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Passwords", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input

            ' Looked up once before the loop and passed to SaveAcc for every row. The value comes
            ' from the TreeAccount row whose AccID equals the AccIDDe of the first row the
            ' subquery returns from EmployeesDetails.
            MaxAccountNo = Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(Select TOP 1 AccIDDe as Max from EmployeesDetails)")

            For Each row1 As DataGridViewRow In DataGridView1.Rows
                ' The grid's placeholder row for new entries has no data and is skipped.
                If (Not row1.IsNewRow) Then

                    ' Each row is saved on its own: if any step fails, the rest of that row is
                    ' skipped and the loop goes on. SaveAcc may already have run for a row whose
                    ' insert then fails.
                    Try
                        Clsmain.SaveAcc(row1.Cells("AccID").Value.ToString, row1.Cells("EmployeeNameA").Value.ToString, MaxAccountNo, True, "", row1.Cells("EmployeeNameE").Value.ToString, 0, 0)

                        ' Every parameter is set again for each row, so no value from the previous
                        ' row is carried into the next insert.
                        sqlcmd.Parameters(0).Value = row1.Cells("EmployeeCode").Value.ToString
                        sqlcmd.Parameters(1).Value = row1.Cells("EmployeeNameA").Value.ToString
                        sqlcmd.Parameters(2).Value = row1.Cells("EmployeeNameE").Value.ToString
                        sqlcmd.Parameters(3).Value = 1
                        ' The birth date stored in DOBHI is the DOBGR value converted with the
                        ' "Hijri" and "ar-Sa" arguments, but only when the text parses as a date.
                        ' Otherwise DOBHI is empty, while DOBGR keeps the raw text.
                        If IsDate(row1.Cells("DOBGR").Value.ToString) Then
                            sqlcmd.Parameters(4).Value = Clsmain.ConvertDateCalendar(CDate(row1.Cells("DOBGR").Value.ToString), "Hijri", "ar-Sa")
                        Else

                            sqlcmd.Parameters(4).Value = ""
                        End If

                        sqlcmd.Parameters(5).Value = row1.Cells("DOBGR").Value.ToString
                        sqlcmd.Parameters(6).Value = 0
                        sqlcmd.Parameters(7).Value = 0
                        sqlcmd.Parameters(8).Value = 0
                        sqlcmd.Parameters(9).Value = ""
                        sqlcmd.Parameters(10).Value = 0
                        sqlcmd.Parameters(11).Value = 0
                        sqlcmd.Parameters(12).Value = 0
                        sqlcmd.Parameters(13).Value = row1.Cells("AddressA").Value.ToString
                        ' The file has one address column, so AddressA is stored in both address
                        ' fields.
                        sqlcmd.Parameters(14).Value = row1.Cells("AddressA").Value.ToString
                        sqlcmd.Parameters(15).Value = row1.Cells("Phone").Value.ToString
                        sqlcmd.Parameters(16).Value = row1.Cells("Mobile").Value.ToString
                        sqlcmd.Parameters(17).Value = row1.Cells("Email").Value.ToString
                        sqlcmd.Parameters(18).Value = 0
                        sqlcmd.Parameters(19).Value = ""
                        sqlcmd.Parameters(20).Value = ""
                        sqlcmd.Parameters(21).Value = 0
                        ' BranchID is a value defined outside this form and is applied to every
                        ' imported employee.
                        sqlcmd.Parameters(22).Value = BranchID
                        sqlcmd.Parameters(23).Value = row1.Cells("ResidenceNo").Value.ToString
                        sqlcmd.Parameters(24).Value = row1.Cells("PassportNo").Value.ToString
                        sqlcmd.Parameters(25).Value = False
                        sqlcmd.Parameters(26).Value = 0
                        sqlcmd.Parameters(27).Value = 0
                        ' Fields the file does not supply get fixed defaults: mostly 0 or empty,
                        ' GenderID 1, Status 1, ChType False and a fixed hire-date string.
                        sqlcmd.Parameters(28).Value = "2010/01/01"
                        sqlcmd.Parameters(29).Value = 0
                        sqlcmd.Parameters(30).Value = 0
                        sqlcmd.Parameters(31).Value = 1
                        sqlcmd.Parameters(32).Value = 0
                        sqlcmd.Parameters(33).Value = 0
                        sqlcmd.Parameters(34).Value = 0
                        ' The file's single AccID fills all five account fields of the employee.
                        sqlcmd.Parameters(35).Value = row1.Cells("AccID").Value.ToString
                        sqlcmd.Parameters(36).Value = row1.Cells("AccID").Value.ToString
                        sqlcmd.Parameters(37).Value = row1.Cells("AccID").Value.ToString
                        sqlcmd.Parameters(38).Value = row1.Cells("AccID").Value.ToString
                        sqlcmd.Parameters(39).Value = 0
                        sqlcmd.Parameters(40).Value = ""
                        i = sqlcmd.ExecuteNonQuery
                        'Save_All_Transfer
                        Clsmain.SaveAllTransfer("إضافة موظف", 7, 0, row1.Cells("EmployeeCode").Value.ToString, 0)
                        ' The contract is inserted right after the employee, on a separate
                        ' connection, using the same EmployeeCode and the row's Salary text.
                        SAVERECORDCON(row1.Cells("EmployeeCode").Value.ToString, row1.Cells("Salary").Value.ToString)
                    Catch ex As Exception

                    End Try

                End If

            Next

        Catch ex As Exception

        End Try
        sqlcmd.Dispose()
        SqlConn.Close()
    End Sub
    ''' <summary>
    ''' Inserts one Contracts row for employee Emp. The contract runs for twelve months from today,
    ''' with Salary as both basic and net pay. A transfer-log entry is written only when the insert
    ''' reports affected rows.
    ''' </summary>
    Sub SAVERECORDCON(Emp As String, Salary As String)
        Dim MaxNo As String


        ' The contract number comes from MaxRecord2 on Contracts.ContractID before the connection
        ' opens. This method does not reserve that number.
        MaxNo = CStr(Clsmain.MaxRecord2("Contracts", "ContractID"))

        Dim SqlConn As New SqlClient.SqlConnection
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim sqlcmd As New SqlClient.SqlCommand
        sqlcmd.Connection = SqlConn
        sqlcmd.CommandType = CommandType.Text
        Dim i As Integer


        Try


            sqlcmd.Parameters.Clear()
            sqlcmd.CommandText = "Insert into Contracts (ContractID,EmployeeCode,ContractType,ContractStatusID,ContractStart,ContractEnd,WorkingDays,WorkingHours,NoOfVacationDay,NoOfTicket,PayType,BasicSalary,HousingAllow,TransAllow,HealthInsurance,OtherAllow,TicketAmount,Net,SocialnsuranceAmount)" &
                  " Values (@ContractID,@EmployeeCode,@ContractType,@ContractStatusID,@ContractStart,	@ContractEnd,@WorkingDays,@WorkingHours,@NoOfVacationDay,@NoOfTicket,@PayType,@BasicSalary," &
                  "	@HousingAllow,@TransAllow,@HealthInsurance,@OtherAllow,@TicketAmount,@Net,@SocialnsuranceAmount)"

            sqlcmd.Parameters.Add("@ContractID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@ContractType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@ContractStatusID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@ContractStart", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@ContractEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@WorkingDays", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@WorkingHours", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@NoOfVacationDay", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@NoOfTicket", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@PayType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@BasicSalary", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@HousingAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@TransAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@HealthInsurance", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@OtherAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@TicketAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@Net", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters.Add("@SocialnsuranceAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcmd.Parameters(0).Value = MaxNo
            sqlcmd.Parameters(1).Value = Emp
            sqlcmd.Parameters(2).Value = 1
            sqlcmd.Parameters(3).Value = 1
            ' Dates are stored as "yyyy/MM/dd" text.
            sqlcmd.Parameters(4).Value = Format(Now(), "yyyy/MM/dd")
            ' The end date is the start date plus 12 months, so a start in March of one year gives
            ' an end in March of the next. DateAdd turns the formatted start text back into a date
            ' before adding the months.
            sqlcmd.Parameters(5).Value = Format(DateAdd("m", 12, Format(Now(), "yyyy/MM/dd")), "yyyy/MM/dd")
            sqlcmd.Parameters(6).Value = 0
            sqlcmd.Parameters(7).Value = 0
            sqlcmd.Parameters(8).Value = 0
            sqlcmd.Parameters(9).Value = 0
            sqlcmd.Parameters(10).Value = 0
            ' Salary arrives as text from the grid cell, and Val turns it back into a number. The
            ' same value goes into Net because every allowance is 0.
            sqlcmd.Parameters(11).Value = Val(Salary)
            sqlcmd.Parameters(12).Value = 0
            sqlcmd.Parameters(13).Value = 0
            sqlcmd.Parameters(14).Value = 0
            sqlcmd.Parameters(15).Value = 0
            sqlcmd.Parameters(16).Value = 0
            sqlcmd.Parameters(17).Value = Val(Salary)
            sqlcmd.Parameters(18).Value = 0
            i = sqlcmd.ExecuteNonQuery
            ' A contract that inserts no rows is not logged. A failing insert throws and is caught
            ' below, so it is not logged either.
            If i > 0 Then
                'Save_All_Transfer
                Clsmain.SaveAllTransfer("إضافة عقد موظف", 104, 0, MaxNo, 0)
            End If


        Catch ex As Exception

        End Try
        sqlcmd.Dispose()
        SqlConn.Close()
    End Sub

    ''' <summary>
    ''' Opens EmployeeData.xlsx from the application folder in whatever program the system
    ''' associates with it. Errors, such as a missing file, are ignored.
    ''' </summary>
    Private Sub BtnOpenFile_Click(sender As Object, e As EventArgs) Handles BtnOpenFile.Click
        Try
            Dim fileName As String = Application.StartupPath & "\EmployeeData.xlsx"
            System.Diagnostics.Process.Start(fileName)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the Sr column 1, 2, 3 and so on over all non-placeholder rows whenever rows are
    ''' added. For example, binding three imported rows leaves Sr values 1, 2 and 3, and a row added
    ''' later becomes 4.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim Moon As Integer
            Moon = 1
            For Each row1 As DataGridViewRow In DataGridView1.Rows
                If (Not row1.IsNewRow) Then
                    row1.Cells("Sr").Value = Moon
                    Moon = Moon + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
End Class
