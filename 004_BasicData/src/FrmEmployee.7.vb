' Drives the employee data-entry form: on load it mirrors the layout for English, fills every
' lookup combo box from its database table and then shows the employee whose code is in EmpID,
' along with that employee's attendance. The two picture buttons copy the chosen or captured image
' into an Images folder under the application's startup path and leave the path relative to that
' folder in TxtImageLog. Most handlers move focus to the next field when Enter is pressed, which
' gives each tab a fixed keyboard order, while Ctrl on some combos opens a maintenance dialog and
' reloads that combo afterward. Net salary is recalculated from the pay fields whenever the social
' insurance value changes.
Imports System.Data.SqlClient
Imports System.Math
Imports Accounting.ClsMain
Imports Accounting.ModUser


Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick a picture, previews it, copies it into StartupPath\Images with overwrite,
    ''' and reloads the preview from the copy. Finally TxtImageLog holds "\Images\" plus the bare
    ''' file name. For example, C:\Pics\a.jpg is copied to StartupPath\Images\a.jpg and TxtImageLog
    ''' becomes \Images\a.jpg. Any exception is caught and dropped, so the steps already done stay
    ''' in place.
    ''' </summary>
    Private Sub BtnAddImage_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddImage.Click
        Try


            Dim DestinationPathx As String
            DestinationPathx = ""
            ' There are two filter entries, and FilterIndex 1 below makes JPEG files the default
            ' choice.
            OpenFileDialog1.Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
            With OpenFileDialog1
                .FilterIndex = 1
                ' The dialog title follows the current UI language, and "ar-Sa" selects the Arabic
                ' title.
                If ModBaiscData.currentLanguage = "ar-Sa" Then
                    .Title = "حدد الصوره"
                Else
                    .Title = "Select Image"
                End If

                .ShowDialog()
            End With
            ' The preview and the text box change only when the dialog returned a file name; the
            ' copy below then works from whatever TxtImageLog holds.
            If Len(OpenFileDialog1.FileName) > 0 Then
                PCBLog.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                TxtImageLog.Text = OpenFileDialog1.FileName
            End If

            Dim fileReaders As String
            ' The Images folder is created on demand so CopyFile always has a destination folder.
            If System.IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Images") = True Then

            Else
                System.IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Images")

            End If
            ' The destination ends with a backslash, so FileSystemObject.CopyFile treats it as a
            ' folder and keeps the source file name, and True lets it overwrite a file of the same
            ' name.
            fileReaders = System.Windows.Forms.Application.StartupPath & "\Images\"
            Dim fso As New Scripting.FileSystemObject
            fso.CopyFile(TxtImageLog.Text, fileReaders, True)
            fso = Nothing


            Dim words() As String
            ' Splitting on "\" and keeping the last piece leaves only the file name, e.g.
            ' C:\Pics\a.jpg gives words = {"C:", "Pics", "a.jpg"} and Y = "a.jpg".
            words = TxtImageLog.Text.Split("\")
            Dim X As Integer
            Dim Y As String
            Y = ""
            For X = 0 To words.Length - 1
                Y = words(X)
            Next X

            TxtImageLog.Text = Y
            DestinationPathx = "\Images\" & Y
            ' The preview is reloaded from the copied file so the picture shown is the one that
            ' lives under the application folder.
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\Images\" & TxtImageLog.Text) Then
                PCBLog.Image = System.Drawing.Image.FromFile(fileReaders & TxtImageLog.Text)

            End If
            Y = fileReaders & Y
            ' Only the relative "\Images\name" form is kept in the text box, so the stored value
            ' depends on StartupPath rather than on where the image came from.
            TxtImageLog.Text = DestinationPathx

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: FillComboBoxes sets CmbBranchName to BranchID before FillCostCenter reads
    ''' that branch, and TxtEmployeeCode gets EmpID before ShowEmpData and LoadAttandance run.
    ''' </summary>
    Private Sub FrmEmployee_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Nothing changes for Arabic, and only "en-Us" triggers flipflop to mirror the tab pages;
        ' any other language value leaves the layout as designed.
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        ' The call passes the logged-in UserLoginID and the current BranchID, so PermissionString
        ' depends on both the user and the branch.
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        FillComboBoxes()
        FillComboxNatinalty()
        FillComboxProfission()
        FillComboxQualification()
        FillComboxJob()
        FillCostCenter()
        CmbEmpPayment.SelectedIndex = 0

        TxtEmployeeCode.Text = EmpID
        GetCyrrency()
        ShowEmpData()

        LoadAttandance()
    End Sub

    ''' <summary>
    ''' Mirrors the form horizontally by moving each control on each TabPage to the same distance
    ''' from the right edge as it had from the left. For a page 800 wide, a control at Left 10 and
    ''' Width 100 moves to Left 800 - 110 = 690, and its Top is unchanged. Only TabPages that are
    ''' direct children of the form's top-level controls are visited, and only their direct children
    ''' are moved.
    ''' </summary>
    Public Sub flipflop()
        For Each C As Control In Me.Controls
            Dim Ctrl As Control = C


            Ctrl = Nothing


            For Each Crt As Control In C.Controls()


                If TypeOf Crt Is TabPage Then
                    For Each Crt1 As Control In Crt.Controls()
                        With Crt1
                            .Location = New Point(Val(Crt.Width - (Crt1.Left + Crt1.Width)), Crt1.Top)
                        End With
                    Next Crt1
                End If
            Next Crt

        Next C
    End Sub

    ''' <summary>
    ''' Lists MainData rows with MFrmValue 5 for the selected branch, leaving out any MDCode that
    ''' appears as a PerNo among those same rows. A non-numeric or empty branch value becomes 0
    ''' through Val, and SelectedValue 0 then serves as the no-selection default.
    ''' </summary>
    Sub FillCostCenter()


        Dim ds As New DataSet
        Dim SSQL As String
        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & Val(CmbBranchName.SelectedValue) & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & Val(CmbBranchName.SelectedValue) & " )"
        Clsmain.filldataset(CmbCostCenter, ds, SSQL, "2")
        CmbCostCenter.SelectedValue = 0


    End Sub


    ''' <summary>
    ''' Loads the job list as ID, Arabic name and English name, and any load error is swallowed so
    ''' the form still opens.
    ''' </summary>
    Sub FillComboxJob()
        Try

            Dim ds As New DataSet
            Dim SSQL As String
            SSQL = "SELECT JobID,JobNameA,JobNameE FROM dbo.Job"
            Clsmain.filldataset(CmbJobID, ds, SSQL, "2")
            CmbJobID.SelectedValue = 0

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the qualification list in the same ID/Arabic/English column layout as the other
    ''' lookups, with errors swallowed.
    ''' </summary>
    Sub FillComboxQualification()
        Try

            Dim ds As New DataSet
            Dim SSQL As String
            SSQL = "SELECT QualificationID,QualificationNameA,QualificationNameE FROM Qualifications"
            Clsmain.filldataset(CmbQualification, ds, SSQL, "2")
            CmbQualification.SelectedValue = 0

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the profession list, and CmbProfessions_KeyUp calls it again after FrmProfessions
    ''' closes so new entries appear straight away.
    ''' </summary>
    Sub FillComboxProfission()
        Try

            Dim ds As New DataSet
            Dim SSQL As String
            SSQL = "SELECT IDProfessions,NameProfessionsA,NameProfessionsE FROM Professions"
            Clsmain.filldataset(CmbProfessions, ds, SSQL, "2")
            CmbProfessions.SelectedValue = 0

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the country list for the nationality combo, and CmbNationality_KeyUp calls it again
    ''' after FrmCountries closes.
    ''' </summary>
    Sub FillComboxNatinalty()
        Try

            Dim ds As New DataSet
            Dim SSQL As String
            SSQL = "SELECT CountryID,CConNameArb,CConNameEng FROM Country"
            Clsmain.filldataset(CmbNationality, ds, SSQL, "2")
            CmbNationality.SelectedValue = 0

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Branch and gender take their display column from the current language through FILLCOMBOBOX6
    ''' and FILLCOMBOBOX4, while the other lookups pass both name columns to filldataset. The same
    ''' DataSet instance is handed to every filldataset call here.
    ''' </summary>
    Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim SSQL As String

        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
            Clsmain.FILLCOMBOBOX4("Gender", "GenderA", "GenderID", CmbGender)

        Else

            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
            Clsmain.FILLCOMBOBOX4("Gender", "GenderE", "GenderID", CmbGender)

        End If
        ' The branch combo starts on the session's BranchID and gender starts on ID 1, while the
        ' remaining combos default to SelectedValue 0.
        CmbBranchName.SelectedValue = BranchID

        CmbGender.SelectedValue = 1
        SSQL = "SELECT MaritalStatusID,MaritalStatusNameA,MaritalStatusNameE FROM MaritalStatus"
        Clsmain.filldataset(CmbMaritalStatus, ds, SSQL, "2")
        CmbMaritalStatus.SelectedValue = 0


        ' The manager list is drawn from all employees and sorted by Arabic name.
        SSQL = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM EmployeesDetails order by EmployeeNameA"
        Clsmain.filldataset(CmbJobManager, ds, SSQL, "2")
        CmbJobManager.SelectedValue = 0

        SSQL = "SELECT DepartmentID,DepartmentNameA,DepartmentNameE FROM Departments"
        Clsmain.filldataset(CmbJobDepartment, ds, SSQL, "2")
        CmbJobDepartment.SelectedValue = 0

        SSQL = "SELECT CategoryID,CategoryNameA,CategoryNameE FROM EmployeeCategory"
        Clsmain.filldataset(CmbEmpCategory, ds, SSQL, "2")
        CmbEmpCategory.SelectedValue = 0

        SSQL = "SELECT StTypeID,StTypeNameA,StTypeNameE FROM EmpStatus"
        Clsmain.filldataset(CmbStatus, ds, SSQL, "4")
        CmbStatus.SelectedValue = 0

        SSQL = "SELECT BankID,BankName,BankNameEng FROM BankData"
        Clsmain.filldataset(CmbBank, ds, SSQL, "1")
        CmbBank.SelectedValue = 0
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    ''' <summary>
    ''' Enter moves on to professions, and Ctrl opens the country maintenance dialog modally and
    ''' reloads nationalities after it closes. On Error Resume Next ignores any failure in either
    ''' branch.
    ''' </summary>
    Private Sub CmbNationality_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNationality.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbProfessions.Focus()


            Case Keys.ControlKey
                Dim Fc As New FrmCountries
                Fc.ShowDialog()
                FillComboxNatinalty()

        End Select

    End Sub

    Private Sub CmbNationality_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbNationality.SelectionChangeCommitted

    End Sub


    ''' <summary>
    ''' Works like BtnAddImage_Click, except the source file comes from FileNameImage after
    ''' FrmTakeImage closes, and nothing happens when that value is empty. Unlike the file-picker
    ''' version, this handler has no Try block around the copy.
    ''' </summary>
    Private Sub BtnCamra_Click(sender As System.Object, e As System.EventArgs) Handles BtnCamra.Click
        Dim DestinationPathx As String
        DestinationPathx = ""
        Dim fi As New FrmTakeImage
        fi.ShowDialog()

        If FileNameImage <> "" Then
            OpenFileDialog1.FileName = FileNameImage
            PCBLog.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
            TxtImageLog.Text = OpenFileDialog1.FileName


            Dim fileReaders As String
            If System.IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Images") = True Then

            Else
                System.IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Images")

            End If
            fileReaders = System.Windows.Forms.Application.StartupPath & "\Images\"
            Dim fso As New Scripting.FileSystemObject
            fso.CopyFile(TxtImageLog.Text, fileReaders, True)
            fso = Nothing


            Dim words() As String
            words = TxtImageLog.Text.Split("\")
            Dim X As Integer
            Dim Y As String
            Y = ""
            For X = 0 To words.Length - 1
                Y = words(X)
            Next X

            TxtImageLog.Text = Y
            DestinationPathx = "\Images\" & Y
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\Images\" & TxtImageLog.Text) Then
                PCBLog.Image = System.Drawing.Image.FromFile(fileReaders & TxtImageLog.Text)

            End If
            Y = fileReaders & Y
            TxtImageLog.Text = DestinationPathx

        End If
    End Sub

    Private Sub CmbType_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtEmployeeNameA.Focus()


        End Select

    End Sub

    ''' <summary>
    ''' Shared by seven text boxes, including the password, this handler lets through Enter (13),
    ''' NUL (0), Backspace (8) and characters IsNumeric accepts. Setting e.Handled discards every
    ''' other key, so letters never reach these boxes.
    ''' </summary>
    Private Sub TxtEmployeeCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMobile.KeyPress, TxtPhone.KeyPress, TxtPassportNo.KeyPress, TxtResidenceNo.KeyPress, TxtEmployeeCode.KeyPress, TxtHouersNo.KeyPress, TxtPassword.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Enter on the employee code starts the personal-data sequence: type, Arabic name, English
    ''' name, Arabic address, English address, email, gender, marital status, nationality,
    ''' professions, qualification, major.
    ''' </summary>
    Private Sub TxtEmployeeCode_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtEmployeeCode.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbType.Focus()


        End Select
    End Sub

    Private Sub TxtEmployeeNameA_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtEmployeeNameA.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtEmployeeNameE.Focus()


        End Select
    End Sub

    Private Sub TxtEmployeeNameE_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtEmployeeNameE.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtAddressA.Focus()


        End Select
    End Sub

    Private Sub TxtEmployeeNameE_TextChanged(sender As Object, e As EventArgs) Handles TxtEmployeeNameE.TextChanged

    End Sub

    Private Sub CmbGender_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGender.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbMaritalStatus.Focus()


        End Select
    End Sub

    Private Sub CmbGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGender.SelectedIndexChanged

    End Sub

    Private Sub CmbMaritalStatus_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbMaritalStatus.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbNationality.Focus()


        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the professions maintenance dialog modally and then refreshes CmbProfessions, the
    ''' same way the nationality combo works.
    ''' </summary>
    Private Sub CmbProfessions_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProfessions.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbQualification.Focus()
            Case Keys.ControlKey
                Dim Fc As New FrmProfessions
                Fc.ShowDialog()
                FillComboxProfission()

        End Select
    End Sub

    Private Sub CmbProfessions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbProfessions.SelectedIndexChanged

    End Sub

    Private Sub NumDependents_KeyUp(sender As Object, e As KeyEventArgs)
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtAddressA.Focus()


        End Select

    End Sub

    Private Sub NumDependents_ValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TxtAddressA_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAddressA.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtAddressE.Focus()


        End Select
    End Sub

    Private Sub TxtAddressA_TextChanged(sender As Object, e As EventArgs) Handles TxtAddressA.TextChanged

    End Sub

    Private Sub TxtAddressE_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAddressE.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtEmail.Focus()


        End Select
    End Sub

    Private Sub TxtAddressE_TextChanged(sender As Object, e As EventArgs) Handles TxtAddressE.TextChanged

    End Sub

    ''' <summary>
    ''' Phone, mobile, residence number and passport number form their own Enter sequence, which
    ''' ends by switching to the second tab.
    ''' </summary>
    Private Sub TxtPhone_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPhone.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtMobile.Focus()


        End Select
    End Sub

    Private Sub TxtPhone_TextChanged(sender As Object, e As EventArgs) Handles TxtPhone.TextChanged

    End Sub

    Private Sub TxtMobile_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtMobile.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtResidenceNo.Focus()


        End Select
    End Sub

    Private Sub TxtMobile_TextChanged(sender As Object, e As EventArgs) Handles TxtMobile.TextChanged

    End Sub

    Private Sub TxtEmail_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtEmail.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbGender.Focus()


        End Select
    End Sub

    Private Sub TxtEmail_TextChanged(sender As Object, e As EventArgs) Handles TxtEmail.TextChanged

    End Sub

    Private Sub TxtResidenceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtResidenceNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtPassportNo.Focus()


        End Select
    End Sub

    ''' <summary>
    ''' The work-data Enter sequence runs branch, department, manager, status, cost center.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbJobDepartment.Focus()

        End Select
    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    Private Sub CmbJobDepartment_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbJobDepartment.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbJobManager.Focus()


        End Select
    End Sub

    Private Sub CmbJobDepartment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbJobDepartment.SelectedIndexChanged

    End Sub

    Private Sub CmbJobManager_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbJobManager.KeyUp
        On Error Resume Next


        Select Case e.KeyCode

            Case Keys.Enter
                CmbStatus.Focus()


        End Select
    End Sub


    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click

        BTNADDRECORD()
    End Sub

    Private Sub TxtEmployeeCode_TextChanged(sender As Object, e As EventArgs) Handles TxtEmployeeCode.TextChanged

    End Sub

    ''' <summary>
    ''' Net = basic + HostP + transport + housing + other allowances - social insurance, rounded to
    ''' 2 decimals. For example 3000 + 500 + 300 + 1000 + 200 - 450 gives 4550. It is recalculated
    ''' only when the social insurance text changes, not when the other pay fields change. Val reads
    ''' only the leading number, so "1,000" counts as 1.
    ''' </summary>
    Private Sub TxtSocialInsurance_TextChanged(sender As Object, e As EventArgs) Handles TxtSocialInsurance.TextChanged
        Try
            TxtNet.Text = Val(TxtBasicSalary.Text) + Val(TxtHostP.Text) + Val(TxtTransAllow.Text) + Val(TxtHousAllow.Text) + Val(TxtOtherAllow.Text) - Val(TxtSocialInsurance.Text)
            TxtNet.Text = Round(Val(TxtNet.Text), 2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The pay fields chain by Enter in the order basic salary, HostP, housing, transport, other
    ''' allowances, social insurance, Save.
    ''' </summary>
    Private Sub TxtBasicSalary_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtBasicSalary.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtHostP.Focus()

        End Select
    End Sub

    Private Sub TxtHostP_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtHostP.KeyUp
        On Error Resume Next


        Select Case e.KeyCode

            Case Keys.Enter
                TxtHousAllow.Focus()

        End Select
    End Sub

    Private Sub TxtHousAllow_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtHousAllow.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtTransAllow.Focus()

        End Select


    End Sub

    Private Sub TxtTransAllow_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTransAllow.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtOtherAllow.Focus()

        End Select
    End Sub

    Private Sub TxtOtherAllow_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtOtherAllow.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtSocialInsurance.Focus()

        End Select
    End Sub

    Private Sub TxtSocialInsurance_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSocialInsurance.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                BtnSave.Focus()

        End Select
    End Sub

    Private Sub CmbQualification_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbQualification.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtMajor.Focus()


            Case Keys.ControlKey
        End Select
    End Sub

    ''' <summary>
    ''' Enter on the date of birth moves to the password box.
    ''' </summary>
    Private Sub DtpDOB_KeyUp(sender As Object, e As KeyEventArgs) Handles DtpDOB.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtPassword.Focus()


        End Select
    End Sub

    Private Sub DtpDOB_ValueChanged(sender As Object, e As EventArgs) Handles DtpDOB.ValueChanged

    End Sub

    Private Sub TxtResidenceNo_TextChanged(sender As Object, e As EventArgs) Handles TxtResidenceNo.TextChanged

    End Sub


    Private Sub TxtPassportNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPassportNo.KeyUp
        On Error Resume Next


        Select Case e.KeyCode

            Case Keys.Enter

                ' The second tab is selected first because a control on a page that is not shown
                ' cannot take focus.
                TabControl1.SelectedIndex = 1
                DTWorkJob.Focus()

        End Select
    End Sub


    Private Sub TxtPassportNo_TextChanged(sender As Object, e As EventArgs) Handles TxtPassportNo.TextChanged

    End Sub

    Private Sub CmbJobManager_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbJobManager.SelectedIndexChanged

    End Sub


    Private Sub CmbStatus_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbStatus.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                CmbCostCenter.Focus()


        End Select


    End Sub

    Private Sub CmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStatus.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Enter on the job combo moves to the employee category.
    ''' </summary>
    Private Sub CmbJobID_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbJobID.KeyUp
        On Error Resume Next


        Select Case e.KeyCode

            Case Keys.Enter
                CmbEmpCategory.Focus()


        End Select

    End Sub

    Private Sub CmbJobID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbJobID.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter on working hours moves on to basic salary, which starts the pay sequence.
    ''' </summary>
    Private Sub TxtHouersNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtHouersNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtBasicSalary.Focus()


        End Select
    End Sub

    Private Sub TxtHouersNo_Leave(sender As Object, e As EventArgs) Handles TxtHouersNo.Leave
        ' Values above 24 are reset to 0 when focus leaves, so 25 becomes 0 and 24 stays 24. The
        ' key filter already blocks a minus sign, so no lower bound is checked here.
        If Val(TxtHouersNo.Text) > 24 Then TxtHouersNo.Text = 0
    End Sub
    Private Sub TxtHouersNo_TextChanged(sender As Object, e As EventArgs) Handles TxtHouersNo.TextChanged

    End Sub

    ''' <summary>
    ''' The bonus and leave counters chain by Enter as TxtBounsNo, TxtLeatMNo, TxtAbsenNo,
    ''' TxtLeatNo, Save.
    ''' </summary>
    Private Sub TxtBounsNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtBounsNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtLeatMNo.Focus()


        End Select
    End Sub

    Private Sub TxtBounsNo_TextChanged(sender As Object, e As EventArgs) Handles TxtBounsNo.TextChanged

    End Sub

    Private Sub TxtAbsenNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAbsenNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtLeatNo.Focus()


        End Select
    End Sub

    Private Sub TxtAbsenNo_TextChanged(sender As Object, e As EventArgs) Handles TxtAbsenNo.TextChanged

    End Sub

    Private Sub TxtLeatMNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtLeatMNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                TxtAbsenNo.Focus()


        End Select
    End Sub

    Private Sub TxtLeatMNo_TextChanged(sender As Object, e As EventArgs) Handles TxtLeatMNo.TextChanged

    End Sub

    Private Sub TxtLeatNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtLeatNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.Enter
                BtnSave.Focus()


        End Select

    End Sub

    Private Sub TxtLeatNo_TextChanged(sender As Object, e As EventArgs) Handles TxtLeatNo.TextChanged

    End Sub

    Private Sub CmbNationality_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNationality.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' After a Yes answer, copies the current row's FromTime1, FromTime2, ToTime1, ToTime2 and
    ''' Hourse values into every row of DataGridView2, the current row included. If there is no
    ''' current row or one of those cells is empty, the resulting exception is caught and copying
    ''' stops at that point.
    ''' </summary>
    Private Sub BtnAllDays_Click(sender As Object, e As EventArgs) Handles BtnAllDays.Click
        Try
            Dim x As String

            ' The DialogResult is held as a string and compared with vbYes, and both stand for 6
            ' when the user picks Yes.
            x = MessageBox.Show(Clsmain.GetMsg("TimeAllEmp"), Clsmain.GetMsg("Timeemployees"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            If x = vbYes Then
                For Each r As DataGridViewRow In DataGridView2.Rows
                    With r
                        .Cells("FromTime1").Value = DataGridView2.CurrentRow.Cells("FromTime1").Value.ToString
                        .Cells("FromTime2").Value = DataGridView2.CurrentRow.Cells("FromTime2").Value.ToString
                        .Cells("ToTime1").Value = DataGridView2.CurrentRow.Cells("ToTime1").Value.ToString
                        .Cells("ToTime2").Value = DataGridView2.CurrentRow.Cells("ToTime2").Value.ToString
                        .Cells("Hourse").Value = DataGridView2.CurrentRow.Cells("Hourse").Value.ToString
                    End With
                Next


            End If


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Printing the employee card is handed to BTNPRINTED1.
    ''' </summary>
    Private Sub BtnPrintCard_Click(sender As Object, e As EventArgs) Handles BtnPrintCard.Click

        BTNPRINTED1()
    End Sub

End Class
