' Edits an employee record on the form and reloads the employee's latest contract into the salary
' fields. UPDATERECORD builds a parameterized UPDATE from the form controls, adding the photo
' column only when a file name is set in OpenFileDialog1. When a row changes, it runs the
' follow-up routines. ShowConData reads the newest contract row for the code in TxtEmployeeCode
' and copies its amounts into the text boxes, or zeros them when none exists. Both routines open
' their own connection from SqlConstring.
Imports System.Data.SqlClient
Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes every editable field of the employee whose EmployeeCode matches TxtEmployeeCode. The
    ''' connection is opened before the Try, so a failure to open reaches the caller, while errors
    ''' inside the Try are caught and discarded.
    ''' </summary>
    Sub UPDATERECORD()
        Dim conStringedite As New SqlConnection
        conStringedite.ConnectionString = SqlConstring
        conStringedite.Open()
        Dim cmdexpEditE As New SqlCommand
        cmdexpEditE.Connection = conStringedite
        cmdexpEditE.CommandType = CommandType.Text


        Try
            ' A non-empty OpenFileDialog1.FileName picks the statement that also sets EmpImage.
            ' With an empty name, the stored photo is left unchanged.
            If OpenFileDialog1.FileName <> "" Then
                cmdexpEditE.CommandText = _
           " UPDATE dbo.EmployeesDetails SET  EmployeeNameA=@EmployeeNameA, EmployeenameE=@EmployeeNameE, GenderID=@GenderID , DOBHI=@DOBHI, DOBGR=@DOBGR," & _
           "Qualification=@Qualification, Major=@Major,Nationality=@Nationality, MaritalStatus=@MaritalStatus, AddressA=@AddressA,AddressE=@AddressE," & _
                 "	 Phone=@Phone,	 Mobile=@Mobile,Email=@Email,ProfessionsID=@ProfessionsID,BranchID=@BranchID,ResidenceNo=@ResidenceNo,PassportNo=@PassportNo,ChType=@ChType,DepartmentID=@DepartmentID,Manager=@Manager,HireDate=@HireDate,CategoryID=@CategoryID,JObID=@JObID,Status=@Status," & _
           " BankName=@BankName ,BankAccountNo=@BankAccountNo,AccID=@AccID,AccIDDe=@AccIDDe,AccIDE=@AccIDE,AccIDO=@AccIDO,AccIDL=@AccIDL,CostCenterID=@CostCenterID,Passwords=@Passwords,EmpImage=@EmpImage" & _
                 " where EmployeeCode = @EmployeeCode"
            Else
                cmdexpEditE.CommandText = _
           " UPDATE dbo.EmployeesDetails SET  EmployeeNameA=@EmployeeNameA, EmployeenameE=@EmployeeNameE, GenderID=@GenderID , DOBHI=@DOBHI, DOBGR=@DOBGR," & _
           "Qualification=@Qualification, Major=@Major,Nationality=@Nationality, MaritalStatus=@MaritalStatus, AddressA=@AddressA,AddressE=@AddressE," & _
                 "	 Phone=@Phone,	 Mobile=@Mobile,Email=@Email,ProfessionsID=@ProfessionsID,BranchID=@BranchID,ResidenceNo=@ResidenceNo,PassportNo=@PassportNo,ChType=@ChType,DepartmentID=@DepartmentID,Manager=@Manager,HireDate=@HireDate,CategoryID=@CategoryID,JObID=@JObID,Status=@Status," & _
           " BankName=@BankName ,BankAccountNo=@BankAccountNo,AccID=@AccID,AccIDDe=@AccIDDe,AccIDE=@AccIDE,AccIDO=@AccIDO,AccIDL=@AccIDL,CostCenterID=@CostCenterID,Passwords=@Passwords" & _
                 " where EmployeeCode = @EmployeeCode"


            End If

            ' Values are assigned below by position, so this Add order is the contract: index 0 is
            ' @EmployeeCode even though it comes last in the SQL. Binding is by name, so the SQL
            ' order does not matter, but inserting a parameter here shifts every later index.
            cmdexpEditE.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@EmployeeNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@EmployeeNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@GenderID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@DOBHI", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@DOBGR", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Qualification", SqlDbType.Int).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Major", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Nationality", SqlDbType.Int).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@MaritalStatus", SqlDbType.Int).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@AddressA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@AddressE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Email", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@ProfessionsID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@BranchID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@ResidenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@PassportNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@ChType", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@DepartmentID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Manager", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@HireDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@CategoryID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@JObID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Status", SqlDbType.Int).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@BankName", SqlDbType.Int).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@BankAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@AccIDDe", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@AccIDE", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@AccIDO", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@AccIDL", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmdexpEditE.Parameters.Add("@Passwords", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input


            ' @EmpImage is added only in the photo branch, becoming index 35. Without it the
            ' collection holds 35 parameters (0 to 34), which matches the statement that has no
            ' @EmpImage.
            If OpenFileDialog1.FileName <> "" Then
                cmdexpEditE.Parameters.Add("@EmpImage", SqlDbType.Image).Direction = ParameterDirection.Input
            End If

            cmdexpEditE.Parameters(0).Value = TxtEmployeeCode.Text
            cmdexpEditE.Parameters(1).Value = TxtEmployeeNameA.Text
            cmdexpEditE.Parameters(2).Value = TxtEmployeeNameE.Text
            cmdexpEditE.Parameters(3).Value = CmbGender.SelectedValue
            ' Both date-of-birth columns receive the same formatted value from DtpDOB. For
            ' example, 5 March 1990 becomes 1990/03/05 where the culture's date separator is a
            ' slash.
            cmdexpEditE.Parameters(4).Value = Format(DtpDOB.Value, "yyyy/MM/dd")
            cmdexpEditE.Parameters(5).Value = Format(DtpDOB.Value, "yyyy/MM/dd")
            cmdexpEditE.Parameters(6).Value = CmbQualification.SelectedValue
            cmdexpEditE.Parameters(7).Value = TxtMajor.Text
            cmdexpEditE.Parameters(8).Value = CmbNationality.SelectedValue
            cmdexpEditE.Parameters(9).Value = CmbMaritalStatus.SelectedValue
            cmdexpEditE.Parameters(10).Value = TxtAddressA.Text
            cmdexpEditE.Parameters(11).Value = TxtAddressE.Text
            cmdexpEditE.Parameters(12).Value = TxtPhone.Text
            cmdexpEditE.Parameters(13).Value = TxtMobile.Text
            cmdexpEditE.Parameters(14).Value = TxtEmail.Text
            cmdexpEditE.Parameters(15).Value = CmbProfessions.SelectedValue
            cmdexpEditE.Parameters(16).Value = CmbBranchName.SelectedValue
            cmdexpEditE.Parameters(17).Value = TxtResidenceNo.Text
            cmdexpEditE.Parameters(18).Value = TxtPassportNo.Text
            ' ChType is a bit. The first entry of CmbType stores True, and any other index,
            ' including -1 when nothing is selected, stores False.
            If CmbType.SelectedIndex = 0 Then
                cmdexpEditE.Parameters(19).Value = True
            Else
                cmdexpEditE.Parameters(19).Value = False
            End If
            cmdexpEditE.Parameters(20).Value = CmbJobDepartment.SelectedValue
            cmdexpEditE.Parameters(21).Value = CmbJobManager.SelectedValue
            cmdexpEditE.Parameters(22).Value = Format(DTWorkJob.Value, "yyyy/MM/dd")
            cmdexpEditE.Parameters(23).Value = CmbEmpCategory.SelectedValue
            cmdexpEditE.Parameters(24).Value = CmbJobID.SelectedValue
            cmdexpEditE.Parameters(25).Value = CmbStatus.SelectedValue
            cmdexpEditE.Parameters(26).Value = CmbBank.SelectedValue
            cmdexpEditE.Parameters(27).Value = TxtAccNo.Text
            ' AccID is always written as 0 by this update, whatever the form shows.
            cmdexpEditE.Parameters(28).Value = 0
            cmdexpEditE.Parameters(29).Value = TxtAccountNo.Text
            cmdexpEditE.Parameters(30).Value = TxtAccountNoSD.Text
            cmdexpEditE.Parameters(31).Value = TxtAccountNoOh.Text
            cmdexpEditE.Parameters(32).Value = TxtAccountNoLoans.Text
            cmdexpEditE.Parameters(33).Value = CmbCostCenter.SelectedValue
            cmdexpEditE.Parameters(34).Value = TxtPassword.Text

            If OpenFileDialog1.FileName <> "" Then
                ' A FileName of "-1" clears the stored photo by sending DBNull instead of reading
                ' a file.
                If OpenFileDialog1.FileName <> "-1" Then
                    Dim fs1 As System.IO.FileStream = New System.IO.FileStream(OpenFileDialog1.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    Dim br As System.IO.BinaryReader = New System.IO.BinaryReader(fs1)
                    ' The upper bound is Length - 1, so the array holds exactly Length bytes. A
                    ' 2048-byte file gives indices 0 to 2047, all filled by the single Read call.
                    Dim photo_bte() As Byte = New Byte(fs1.Length - 1) {}
                    br.Read(photo_bte, 0, fs1.Length)
                    cmdexpEditE.Parameters(35).Value = photo_bte
                Else

                    cmdexpEditE.Parameters(35).Value = System.DBNull.Value
                End If

            Else

            End If


            ' ExecuteNonQuery returns the affected row count. It is 0 when no row has this
            ' EmployeeCode, and then none of the follow-up steps run.
            Dim row As Integer = cmdexpEditE.ExecuteNonQuery()
            If row > 0 Then
                ' The follow-up steps run in this order only after a successful update. The call
                ' passes a label string, the numbers 7, 1 and 0, and the employee code. Clearing
                ' FileNameImage and making the code box read-only keeps later saves tied to the
                ' same record.
                Clsmain.SaveAllTransfer("تعديل موظف", 7, 1, TxtEmployeeCode.Text, 0)
                SAVERECORDCON()
                FileNameImage = ""
                TxtEmployeeCode.ReadOnly = True
                BTNENABLEDTRUE()

                SAVEREOCORDPERIODATTANDANCE()
                Beep()


            End If
        Catch ex As Exception
        End Try
        ' These lines sit after the Try, so the command and connection are released whether the
        ' update succeeded, changed nothing or threw.
        cmdexpEditE.Dispose()
        conStringedite.Close()
    End Sub

    ''' <summary>
    ''' Fills the contract section of the form for the current employee code. It is declared without
    ''' a return type and never assigns a result, so callers get Nothing.
    ''' </summary>
    Function ShowConData()
        Try
            Dim conStringCon As New SqlConnection
            conStringCon.ConnectionString = SqlConstring
            Dim cmdBankCon As New SqlCommand
            cmdBankCon.Connection = conStringCon
            conStringCon.Open()
            ' The subquery picks the largest ContractID for the employee, so only the newest
            ' contract is loaded. Both uses of @EmployeeCode share the single parameter added
            ' below.
            cmdBankCon.CommandText = "Select * from dbo.Contracts where EmployeeCode =@EmployeeCode and ContractID = (select Max(ContractID) from dbo.Contracts where EmployeeCode =@EmployeeCode )"
            cmdBankCon.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)
            Dim RowCon As SqlDataReader
            RowCon = cmdBankCon.ExecuteReader
            If RowCon.Read Then

                TxtConNo.Text = RowCon.Item("ContractID").ToString
                ' Val parses the leading number of the text, and Math.Round keeps two decimals.
                ' For example, "1234.567" shows as 1234.57, and a NULL column gives "" and so 0.
                TxtBasicSalary.Text = Math.Round(Val(RowCon.Item("BasicSalary").ToString), 2)

                TxtHousAllow.Text = Math.Round(Val(RowCon.Item("HousingAllow").ToString), 2)
                ' PayType is used directly as the list position in CmbEmpPayment, so the stored
                ' value must be a valid index in that combo box.
                CmbEmpPayment.SelectedIndex = RowCon.Item("PayType").ToString
                TxtTransAllow.Text = Math.Round(Val(RowCon.Item("TransAllow").ToString), 2)
                TxtHostP.Text = Math.Round(Val(RowCon.Item("HealthInsurance").ToString), 2)
                TxtOtherAllow.Text = Math.Round(Val(RowCon.Item("OtherAllow").ToString), 2)
                TxtNet.Text = Math.Round(Val(RowCon.Item("Net").ToString), 2)
                TxtSocialInsurance.Text = Math.Round(Val(RowCon.Item("SocialnsuranceAmount").ToString), 2)
                TxtHouersNo.Text = Math.Round(Val(RowCon.Item("WorkingHours").ToString), 2)
                ' The vacation-day count and contract end are copied as text without rounding.
                TxtHod5year.Text = RowCon.Item("NoOfVacationDay").ToString
                DTEndContract.Text = RowCon.Item("ContractEnd").ToString
            Else
                ' When the employee has no contract, the numeric fields are reset to 0 so values
                ' from a previously shown employee do not remain.
                TxtConNo.Text = 0
                TxtBasicSalary.Text = 0
                TxtHousAllow.Text = 0
                TxtTransAllow.Text = 0
                TxtHostP.Text = 0
                TxtOtherAllow.Text = 0
                TxtNet.Text = 0
                TxtSocialInsurance.Text = 0
                TxtHouersNo.Text = 0
                TxtHod5year.Text = 0
                DTEndContract.Text = RowCon.Item("ContractEnd").ToString

            End If

            ' The reader is closed before its connection. Both closes are inside the Try, so they
            ' are skipped if any earlier step throws.
            RowCon.Close()
            conStringCon.Close()
        Catch ex As Exception

        End Try
    End Function

End Class
