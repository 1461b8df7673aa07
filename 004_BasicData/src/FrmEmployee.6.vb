' Handles persistence and commands for the employee form: inserts a new dbo.EmployeesDetails row
' from the form's controls, loads a row back into the controls and picture box, deletes a row,
' prints a report, validates time cells in DataGridView2, filters keystrokes and maps function
' keys to the routines the toolbar buttons call. TxtEmployeeCode.Text is the key that the save,
' load, photo, delete and print queries all use. OpenFileDialog1.FileName is shared state for the
' image: an empty name leaves EmpImage out of the insert, "-1" (set by ClearImage) stores NULL,
' and any other value is read as a file path. Each database routine opens its own SqlConnection
' from SqlConstring and closes it before returning.
Imports System.Data.SqlClient
Imports System.IO


Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one employee row. The connection is opened before the Try, so a failure to open
    ''' reaches the caller, while any error inside the Try is swallowed with no message and no
    ''' follow-up steps. The follow-up steps run only when the insert reports at least one affected
    ''' row.
    ''' </summary>
    Public Sub SAVERECORD()

        Dim Conn As New SqlConnection

        Conn.ConnectionString = SqlConstring

        Conn.Open()

        Dim cmd As New SqlCommand

        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text

        Try
            ' The two statements differ only in the EmpImage column and parameter. The same
            ' FileName test is repeated below when adding the parameter and setting its value, so
            ' all three tests must stay in step.
            If OpenFileDialog1.FileName <> "" Then
                cmd.CommandText = "INSERT INTO dbo.EmployeesDetails (EmployeeCode,EmployeeNameA,EmployeenameE,GenderID,DOBHI,DOBGR,ReligionID,BloodType, Qualification,Major,Nationality, " & _
                         "MaritalStatus,Dependents, AddressA,AddressE,	 Phone,	 Mobile,Email, SponsorName,	 SponsorPhone, SponsorAddress,ProfessionsID,BranchID,ResidenceNo,PassportNo,ChType,DepartmentID,Manager,HireDate," & _
                         "CategoryID,JObID,Status, BankName ,BankAccountNo,AccID,AccIDDe,AccIDE,AccIDO,AccIDL,CostCenterID,Passwords,EmpImage) VALUES (@EmployeeCode,@EmployeeNameA,@EmployeenameE,@GenderID,@DOBHI,@DOBGR,@ReligionID,@BloodType, @Qualification,@Major,@Nationality, " & _
                         "@MaritalStatus,@Dependents, @AddressA,@AddressE,	 @Phone,	 @Mobile,@Email, @SponsorName,	 @SponsorPhone, @SponsorAddress,@ProfessionsID,@BranchID,@ResidenceNo,@PassportNo,@ChType,@DepartmentID,@Manager,@HireDate," & _
                         "@CategoryID,@JObID,@Status, @BankName ,@BankAccountNo,@AccID,@AccIDDe,@AccIDE,@AccIDO,@AccIDL,@CostCenterID,@Passwords,@EmpImage) "

            Else
                cmd.CommandText = "INSERT INTO dbo.EmployeesDetails  (EmployeeCode,EmployeeNameA,EmployeenameE,GenderID,DOBHI,DOBGR,ReligionID,BloodType, Qualification,Major,Nationality, " & _
                         "MaritalStatus,Dependents, AddressA,AddressE,	 Phone,	 Mobile,Email, SponsorName,	 SponsorPhone, SponsorAddress,ProfessionsID,BranchID,ResidenceNo,PassportNo,ChType,DepartmentID,Manager,HireDate," & _
                         "CategoryID,JObID,Status, BankName ,BankAccountNo,AccID,AccIDDe,AccIDE,AccIDO,AccIDL,CostCenterID,Passwords) VALUES (@EmployeeCode,@EmployeeNameA,@EmployeenameE,@GenderID,@DOBHI,@DOBGR,@ReligionID,@BloodType, @Qualification,@Major,@Nationality, " & _
                         "@MaritalStatus,@Dependents, @AddressA,@AddressE,	 @Phone,	 @Mobile,@Email, @SponsorName,	 @SponsorPhone, @SponsorAddress,@ProfessionsID,@BranchID,@ResidenceNo,@PassportNo,@ChType,@DepartmentID,@Manager,@HireDate," & _
                         "@CategoryID,@JObID,@Status, @BankName ,@BankAccountNo,@AccID,@AccIDDe,@AccIDE,@AccIDO,@AccIDL,@CostCenterID,@Passwords)"
            End If


            ' Parameters are added in the exact order that the positional assignments below rely
            ' on. Inserting, removing or reordering an Add shifts every later index, and values
            ' would then land in the wrong columns.
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@GenderID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DOBHI", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DOBGR", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ReligionID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BloodType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Qualification", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Major", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Nationality", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MaritalStatus", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Dependents", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AddressA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AddressE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Email", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SponsorName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SponsorPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SponsorAddress", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProfessionsID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ResidenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PassportNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' ChType is a bit column, filled below from CmbType's selected index rather than from
            ' a value member.
            cmd.Parameters.Add("@ChType", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DepartmentID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Manager", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@HireDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CategoryID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@JObID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Status", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BankName", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BankAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccIDDe", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccIDE", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccIDO", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccIDL", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Passwords", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input

            If OpenFileDialog1.FileName <> "" Then
                ' Added last, so it occupies index 41. It exists only when a file name is set,
                ' which is why index 41 is touched only under the same condition.
                cmd.Parameters.Add("@EmpImage", SqlDbType.Image).Direction = ParameterDirection.Input
            End If


            ' Values are assigned by position: index 0 is @EmployeeCode, and so on through index
            ' 40, @Passwords, matching the Add order above.
            cmd.Parameters((0)).Value = TxtEmployeeCode.Text
            cmd.Parameters((1)).Value = TxtEmployeeNameA.Text
            cmd.Parameters((2)).Value = TxtEmployeeNameE.Text
            cmd.Parameters((3)).Value = CmbGender.SelectedValue
            ' DOBHI and DOBGR both receive the same formatted DtpDOB value. The value is stored as
            ' text, and ShowEmpData reads only DOBGR back into the picker. Format follows the
            ' current culture, so the '/' in the pattern becomes that culture's date separator.
            cmd.Parameters((4)).Value = Format(DtpDOB.Value, "yyyy/MM/dd")
            cmd.Parameters((5)).Value = Format(DtpDOB.Value, "yyyy/MM/dd")
            ' ReligionID and BloodType are always written as 0 by this routine. Dependents,
            ' SponsorName, CategoryID and AccID are also fixed at 0, and SponsorPhone and
            ' SponsorAddress at empty strings.
            cmd.Parameters((6)).Value = 0
            cmd.Parameters((7)).Value = 0
            cmd.Parameters((8)).Value = CmbQualification.SelectedValue
            cmd.Parameters((9)).Value = TxtMajor.Text
            cmd.Parameters((10)).Value = CmbNationality.SelectedValue
            cmd.Parameters((11)).Value = CmbMaritalStatus.SelectedValue
            cmd.Parameters((12)).Value = 0
            cmd.Parameters((13)).Value = TxtAddressA.Text
            cmd.Parameters((14)).Value = TxtAddressE.Text
            cmd.Parameters((15)).Value = TxtPhone.Text
            cmd.Parameters((16)).Value = TxtMobile.Text
            cmd.Parameters((17)).Value = TxtEmail.Text
            cmd.Parameters((18)).Value = 0
            cmd.Parameters((19)).Value = ""
            cmd.Parameters((20)).Value = ""
            cmd.Parameters((21)).Value = CmbProfessions.SelectedValue
            cmd.Parameters((22)).Value = CmbBranchName.SelectedValue
            cmd.Parameters((23)).Value = TxtResidenceNo.Text
            cmd.Parameters((24)).Value = TxtPassportNo.Text
            ' Index 0 of CmbType is stored as True and any other index as False. ShowEmpData
            ' reverses this by selecting index 0 when it reads back the text "True".
            If CmbType.SelectedIndex = 0 Then
                cmd.Parameters((25)).Value = True
            Else
                cmd.Parameters((25)).Value = False
            End If
            cmd.Parameters((26)).Value = CmbJobDepartment.SelectedValue
            cmd.Parameters((27)).Value = CmbJobManager.SelectedValue
            ' The hire date is stored as text in the same culture-dependent pattern as the birth
            ' date. ShowEmpData puts that text back through the picker's Text property.
            cmd.Parameters((28)).Value = Format(DTWorkJob.Value, "yyyy/MM/dd")
            cmd.Parameters((29)).Value = 0
            cmd.Parameters((30)).Value = CmbJobID.SelectedValue
            cmd.Parameters((31)).Value = CmbStatus.SelectedValue
            cmd.Parameters((32)).Value = CmbBank.SelectedValue
            cmd.Parameters((33)).Value = TxtAccNo.Text
            cmd.Parameters((34)).Value = 0
            cmd.Parameters((35)).Value = TxtAccountNo.Text
            cmd.Parameters((36)).Value = TxtAccountNoSD.Text
            cmd.Parameters((37)).Value = TxtAccountNoOh.Text
            cmd.Parameters((38)).Value = TxtAccountNoLoans.Text
            cmd.Parameters((39)).Value = CmbCostCenter.SelectedValue
            cmd.Parameters((40)).Value = TxtPassword.Text

            ' Three image cases: an empty name (no parameter, handled by the statement choice),
            ' "-1" (NULL, the value ClearImage leaves behind) and anything else (treated as a path
            ' whose bytes are stored).
            If OpenFileDialog1.FileName <> "" Then
                If OpenFileDialog1.FileName <> "-1" Then
                    Dim FS As New System.IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open, IO.FileAccess.Read)

                    Dim BirFile As New IO.BinaryReader(FS) ' الملف مقسم الى بايت 

                    Dim ArrImgaeByte() As Byte
                    ' The array's upper bound is Length - 1, so it holds exactly Length bytes. A
                    ' 100-byte file gives bounds 0..99, and a 0-byte file gives an empty array.
                    ' CInt throws for files over Integer.MaxValue bytes, and that exception is
                    ' swallowed by the outer Catch.
                    ReDim ArrImgaeByte(CInt(FS.Length - 1)) ' الملف مقسم الى بايت 

                    ' A single Read call with a count equal to the file length fills the array
                    ' from offset 0.
                    BirFile.Read(ArrImgaeByte, 0, CInt(FS.Length))

                    cmd.Parameters((41)).Value = ArrImgaeByte
                Else
                    cmd.Parameters((41)).Value = DBNull.Value
                End If
            End If

            ' ExecuteNonQuery returns the affected row count. A successful single-row insert gives
            ' 1, so only then are the audit entry written, SAVERECORDCON and
            ' SAVEREOCORDPERIODATTANDANCE run, FileNameImage reset, the code box locked and the
            ' buttons re-enabled.
            Dim kk As Integer = cmd.ExecuteNonQuery()
            If kk > 0 Then
                ' Audit entry through Clsmain.SaveAllTransfer with the action text, the codes 7
                ' and 0, and the employee code. DELETEDRECORD uses the same call with 2 in the
                ' third argument.
                Clsmain.SaveAllTransfer("إضافة موظف", 7, 0, TxtEmployeeCode.Text, 0)
                SAVERECORDCON()
                FileNameImage = ""
                TxtEmployeeCode.ReadOnly = True
                BTNENABLEDTRUE()
                SAVEREOCORDPERIODATTANDANCE()
                Beep()


            End If

        Catch ex As Exception

        End Try

        cmd.Dispose()
        Conn.Close()
    End Sub

    ''' <summary>
    ''' Handles CellValidating for four time columns. For each column the check applies only when
    ''' the event's column is that column and the current row's stored value is neither empty nor
    ''' the blank mask "__:__:__". In that case a value that IsDate rejects cancels validation and
    ''' keeps focus in the cell. For example, "25:00:00" is rejected, while "08:30:00" passes.
    ''' </summary>
    Private Sub DataGridView2_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView2.CellValidating
        Try
            ' Guards against a grid with no current row, where the cell lookups below would throw.
            If DataGridView2 Is Nothing OrElse DataGridView2.CurrentRow Is Nothing Then
                Exit Sub
            End If


            ' If a cell's Value is Nothing, ToString throws, and the Catch ends the handler
            ' without cancelling, so such a cell is accepted.
            If DataGridView2.CurrentRow.Cells("FromTime1").Value.ToString <> "" Then
                If DataGridView2.CurrentRow.Cells("FromTime1").Value.ToString <> "__:__:__" Then
                    ' e.ColumnIndex is an Integer and the right side is a String. VB converts
                    ' between them implicitly before comparing, so this matches the column by
                    ' index.
                    If e.ColumnIndex = DataGridView2.Columns("FromTime1").Index.ToString Then
                        ' Is it a valid date? 
                        If IsDate(DataGridView2.CurrentRow.Cells("FromTime1").Value.ToString) = True Then
                        Else
                            e.Cancel = True
                        End If
                    End If
                End If
            End If


            If DataGridView2.CurrentRow.Cells("FromTime2").Value.ToString <> "" Then
                If DataGridView2.CurrentRow.Cells("FromTime2").Value.ToString <> "__:__:__" Then
                    If e.ColumnIndex = DataGridView2.Columns("FromTime2").Index.ToString Then
                        ' Is it a valid date? 
                        If IsDate(DataGridView2.CurrentRow.Cells("FromTime2").Value.ToString) = True Then
                        Else
                            e.Cancel = True
                        End If
                    End If

                End If
            End If


            If DataGridView2.CurrentRow.Cells("ToTime1").Value.ToString <> "" Then
                If DataGridView2.CurrentRow.Cells("ToTime1").Value.ToString <> "__:__:__" Then
                    If e.ColumnIndex = DataGridView2.Columns("ToTime1").Index.ToString Then
                        ' Is it a valid date? 
                        If IsDate(DataGridView2.CurrentRow.Cells("ToTime1").Value.ToString) = True Then
                        Else
                            e.Cancel = True
                        End If
                    End If
                End If
            End If


            If DataGridView2.CurrentRow.Cells("ToTime2").Value.ToString <> "" Then
                If DataGridView2.CurrentRow.Cells("ToTime2").Value.ToString <> "__:__:__" Then
                    If e.ColumnIndex = DataGridView2.Columns("ToTime2").Index.ToString Then
                        ' Is it a valid date? 
                        If IsDate(DataGridView2.CurrentRow.Cells("ToTime2").Value.ToString) = True Then
                        Else
                            e.Cancel = True
                        End If
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Numeric filter shared by four count boxes. It accepts codes 48 to 57 (digits '0' to '9'), 46
    ''' ('.') and 8 (backspace), and marks every other key handled so that it is not typed. For
    ''' example, '7' (55) passes and '-' (45) is dropped. More than one '.' is not prevented.
    ''' </summary>
    Private Sub TxtNoHourse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtLeatMNo.KeyPress, TxtBounsNo.KeyPress, TxtLeatNo.KeyPress, TxtAbsenNo.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Having a DataError handler stops DataGridView from showing its default error dialog when a
    ''' cell value cannot be converted. The empty Try body makes the handler do nothing else.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Loads EmpImage for the current employee code into PCBLog. No matching row makes
    ''' ExecuteScalar return Nothing, which leaves the picture unchanged. A NULL column comes back
    ''' as DBNull, whose conversion to Byte() throws, so the Catch also leaves the picture
    ''' unchanged. Only an empty byte array clears it.
    ''' </summary>
    Private Sub SHOWPHOTO()
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim SQL As String
            SQL = "SELECT EmpImage FROM dbo.EmployeesDetails WHERE EmployeeCode = @EmployeeCode"
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()

            Dim sc As New SqlCommand(SQL, con)
            sc.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)
            Dim img() As Byte
            img = sc.ExecuteScalar

            If Not img Is Nothing Then
                If img.Length > 0 Then
                    ' The stream is built over the fetched bytes. Bitmap decodes the image from
                    ' it, and then the stream is closed.
                    Dim MemStream As New System.IO.MemoryStream(img, True)
                    MemStream.Write(img, 0, img.Length)
                    PCBLog.Image = New Bitmap(MemStream)
                    MemStream.Close()
                Else
                    PCBLog.Image = Nothing
                End If
            End If
            con.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Switches the form into edit mode for the employee shown. Without a code it shows the
    ''' SelectEditN message and changes nothing. Otherwise it stores -1 in the form-level field x,
    ''' disables buttons through BtnEnableFalse and focuses the code box.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtEmployeeCode.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK)
            Exit Sub
        End If

        x = -1
        BtnEnableFalse()
        TxtEmployeeCode.Focus()

    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    ''' <summary>
    ''' Restores the button state and relocks the code box. It does not reload any field values, so
    ''' edits already typed stay on screen.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtEmployeeCode.ReadOnly = True
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Maps keys to actions: F2 add, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete and
    ''' Escape close. Each action runs only when its matching button is enabled, so keyboard and
    ''' mouse obey the same state. The function never assigns a result, so it returns False on every
    ''' path, and the base ProcessCmdKey is not called.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then 'Delete
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then 'Print
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F7 Then 'Find
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then 'Undo
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then 'Edit
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then 'Save
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then ' Add
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Opens the employee report form under the same MDI parent and then closes this form.
    ''' MdiParent is read before Close so that the new form still has a parent to attach to.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim FormShow As New FrmReportEmpleese
        FormShow.MdiParent = Me.MdiParent
        Me.Close()
        FormShow.Show()
    End Sub

    ''' <summary>
    ''' Deletes the employee shown after a Yes/No confirmation. An empty code shows the
    ''' SelectDeleteN message instead. Any database error shows the NotDeleteN message and leaves
    ''' the form as it was.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtEmployeeCode.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim Sussec As String
        Sussec = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)


        If Sussec = vbYes Then
            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Conn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Conn
            cmd.CommandType = CommandType.Text

            Try
                cmd.CommandText = "Delete from dbo.EmployeesDetails  " & _
                                  " where  EmployeeCode =@EmployeeCode"
                cmd.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)

                ' The audit entry is written whenever the DELETE runs without error, even when no
                ' row matched. The form is cleared only when a row was actually removed.
                Dim kkt As Integer = cmd.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("حذف موظف", 7, 2, TxtEmployeeCode.Text, 0)

                If kkt > 0 Then
                    CLEARDATA()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK)
            End Try
            cmd.Dispose()
            Conn.Close()

        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the row matching TxtEmployeeCode. When no row matches, the controls keep
    ''' their current values. SHOWPHOTO and ShowConData are called while this reader is still open,
    ''' and SHOWPHOTO uses its own connection. Any error stops filling part way and is swallowed.
    ''' The function returns no value.
    ''' </summary>
    Public Function ShowEmpData()
        Try

            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Conn
            Conn.Open()
            cmd.CommandText = "Select * from dbo.EmployeesDetails where EmployeeCode =@EmployeeCode"
            cmd.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)

            Dim rr As SqlDataReader = cmd.ExecuteReader()

            If rr.Read() Then
                SHOWPHOTO()
                ShowConData()
                TxtEmployeeNameA.Text = rr("EmployeeNameA").ToString
                TxtEmployeeNameE.Text = rr("EmployeeNameE").ToString
                TxtAddressA.Text = rr("AddressA").ToString
                TxtAddressE.Text = rr("AddressE").ToString
                TxtPhone.Text = rr("Phone").ToString
                TxtMobile.Text = rr("Mobile").ToString
                ' SelectedValue is assigned the column text. A combo whose value member is numeric
                ' may then select nothing when the types do not match.
                CmbGender.SelectedValue = rr("GenderID").ToString
                CmbMaritalStatus.SelectedValue = rr("MaritalStatus").ToString
                CmbQualification.SelectedValue = rr("Qualification").ToString
                CmbNationality.SelectedValue = rr("Nationality").ToString
                CmbEmpCategory.SelectedValue = rr("CategoryID").ToString
                TxtEmail.Text = rr("Email").ToString
                CmbProfessions.SelectedValue = rr("ProfessionsID").ToString
                ' BranchID and BankName go through Val, which yields a Double: the text "12"
                ' becomes 12 and non-numeric text becomes 0.
                CmbBranchName.SelectedValue = Val(rr("BranchID").ToString)

                TxtPassword.Text = rr("Passwords").ToString
                TxtMajor.Text = rr("Major").ToString
                TxtResidenceNo.Text = rr("ResidenceNo").ToString
                TxtPassportNo.Text = rr("PassportNo").ToString
                TxtAccountNo.Text = rr("AccIDDe").ToString
                ' Reverses SAVERECORD's mapping: the bit reads back as "True" for index 0, and
                ' anything else, including NULL, selects index 1.
                If rr("ChType").ToString = "True" Then
                    CmbType.SelectedIndex = 0
                Else
                    CmbType.SelectedIndex = 1
                End If

                CmbJobID.SelectedValue = rr("JobID").ToString
                CmbJobManager.SelectedValue = rr("Manager").ToString
                CmbJobDepartment.SelectedValue = rr("DepartmentID").ToString
                CmbStatus.SelectedValue = rr("Status").ToString
                CmbCostCenter.SelectedValue = rr("CostCenterID").ToString
                CmbBank.SelectedValue = Val(rr("BankName").ToString)
                TxtAccNo.Text = rr("BankAccountNo").ToString

                TxtAccountNo.Text = rr("AccIDDe").ToString
                TxtAccountNoSD.Text = rr("AccIDE").ToString
                TxtAccountNoOh.Text = rr("AccIDO").ToString
                TxtAccountNoLoans.Text = rr("AccIDL").ToString

                ' The stored date texts are parsed by the pickers' Text setters. Text the picker
                ' cannot parse throws, and the Catch then stops the load.
                DTWorkJob.Text = rr("HireDate").ToString

                DtpDOB.Text = rr("DOBGR").ToString

            End If
            rr.Close()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Builds the employee report query and opens the viewer. TxtNet is parsed with the current
    ''' culture: "1,250.50" under an English culture gives 1250.50. That number is embedded as an
    ''' invariant literal column named SalaryNet. An empty or invalid TxtNet throws, so no report
    ''' opens.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim txtSelect As String = ""
            Dim DSAccount As New Reports.DSReport

            Dim SalaryNet As Decimal = Decimal.Parse(TxtNet.Text, System.Globalization.NumberStyles.Number)
            ' Apostrophes in the code are doubled so that the quoted literal stays intact. A code
            ' of AB'1 becomes 'AB''1'.
            txtSelect = "Select *," & SalaryNet.ToString(System.Globalization.CultureInfo.InvariantCulture) & " as SalaryNet from ViewEmployees where EmployeeCode='" & Replace(TxtEmployeeCode.Text, "'", "''") & "'"
            Dim TxtReportPath As String = ""

            ' Only "ar-Sa" and "en-Us" pick a report file. Any other language leaves the path
            ' empty when it is passed to ClsReport.
            If currentLanguage = "ar-Sa" Then
                TxtReportPath = Application.StartupPath & "\RptEmployess.rpt"
            ElseIf currentLanguage = "en-Us" Then
                TxtReportPath = Application.StartupPath & "\RptEmployessEng.rpt"
            End If


            Dim ClsRepost As New Reports.ClsReport
            ClsRepost.SetvaluesForReport(txtSelect, DSAccount, TxtReportPath, "ViewEmployees")
            Dim FrmReportViwer As New Reports.FrmMainReport
            FrmReportViwer.Show()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Phone and mobile filter. It allows Enter (13), NUL (0), backspace (8) and any character
    ''' IsNumeric accepts, such as the digits. Letters and other characters are dropped.
    ''' </summary>
    Private Sub TxtBranchPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMobile.KeyPress, TxtPhone.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Drops every key except backspace (8), so a box using this handler can only be erased, not
    ''' typed into.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Sets the "-1" marker so that the next SAVERECORD sends DBNull for EmpImage instead of
    ''' reading a file. It also blanks the picture box at once.
    ''' </summary>
    Public Sub ClearImage()
        OpenFileDialog1.FileName = "-1"
        PCBLog.Image = Nothing
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ClearImage()
    End Sub
End Class
