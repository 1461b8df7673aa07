' Handles part of the employee form's behaviour: Enter-key movement between fields, digit-only
' salary boxes, enabling of the account number by bank, salary totals and printing an employee
' card. Any change to basic salary or an allowance recomputes social insurance and net pay. Each
' change to the net text rewrites the amount-in-words label from CurrName and PartCurr.
' GetCyrrency fills those two fields, so it needs to run first or the label uses whatever values
' they held before.
Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Selects the one employee whose code is in TxtEmployeeCode, doubling single quotes so the
    ''' code stays inside the SQL literal, with the company name as SponsorName. The query, report
    ''' object and RptEmployessCards.rpt path go to ClsReport.SetvaluesForReport before
    ''' FrmMainReport is shown; any exception is discarded.
    ''' </summary>
    Public Function BTNPRINTED1()
        Try
            Dim QrySelect As String = ""
            Dim StrSelectionFormula As String = ""
            Dim report As Reports.DSReport = New Reports.DSReport
            QrySelect = "Select EmployeeCode,EmployeeNameA,JobNameA,DepartmentNameA,CConNameArb,ResidenceNo,EmpImage,(Select CINameArb from CompanyInformation) as SponsorName from ViewEmployees where EmployeeCode='" & Replace(TxtEmployeeCode.Text, "'", "''") & "'"
            Dim StrreportPath As String = ""
            StrreportPath = Application.StartupPath & "\RptEmployessCards.rpt"
            Dim datareport As New Reports.ClsReport()
            datareport.SetvaluesForReport(QrySelect, report, StrreportPath, "ViewEmployees")
            Dim frm As New Reports.FrmMainReport()
            frm.Show()
        Catch ex As Exception

        End Try
   End Function
    Private Sub TxtAccountNo_KeyUp(ByVal sender As Object, _
 ByVal e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtEmployeeNameA.Focus()
        End Select
    End Sub

    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Enter moves focus from CmbCostCenter to CmbEmpPayment; On Error Resume Next ignores any
    ''' failure to move focus.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, _
ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbEmpPayment.Focus()
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged

    End Sub

    Private Sub CmbQualification_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbQualification.SelectedIndexChanged

    End Sub

    Private Sub TxtPassword_KeyUp(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPhone.Focus()
        End Select
    End Sub

    Private Sub TxtPassword_TextChanged(sender As Object, e As EventArgs) Handles TxtPassword.TextChanged

    End Sub

    Private Sub CmbBank_KeyUp(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBank.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBank.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Works only while BtnSave is enabled: a SelectedValue of 0 disables and clears TxtAccNo, and
    ''' any other value enables it. Any exception is ignored.
    ''' </summary>
    Private Sub CmbBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBank.SelectedIndexChanged
        Try
            If BtnSave.Enabled = True Then
                If CmbBank.SelectedValue = 0 Then
                    TxtAccNo.Enabled = False
                    TxtAccNo.Text = ""
                Else
                    TxtAccNo.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter in the account number moves straight to BtnSave.
    ''' </summary>
    Private Sub TxtAccNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAccNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtAccNo_TextChanged(sender As Object, e As EventArgs) Handles TxtAccNo.TextChanged

    End Sub

    ''' <summary>
    ''' Runs on changes to basic, housing, transport, other and TxtHostP. The insurance percentage
    ''' is PerEmp1 from SettingSystemHR when Clsmain.GetEnter4 returns True for this code in
    ''' EmployeesDetails.ChType; otherwise it is PerEmp2. It is looked up only while BtnSave is
    ''' enabled.
    ''' </summary>
    Private Sub TxtBasicSalary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBasicSalary.TextChanged, TxtTransAllow.TextChanged, TxtOtherAllow.TextChanged, TxtHostP.TextChanged, TxtHousAllow.TextChanged
        Dim perEmp As String = ""
        Try
            If BtnSave.Enabled = True Then
                If Clsmain.GetEnter4("EmployeesDetails", "ChType", "EmployeeCode", TxtEmployeeCode.Text) = True Then
                    perEmp = Clsmain.GetEnter2("SettingSystemHR", "PerEmp1")
                Else
                    perEmp = Clsmain.GetEnter2("SettingSystemHR", "PerEmp2")
                End If
            End If
        Catch ex As Exception
        End Try
        '/******Insurance 
            TxtSocialInsurance.Text = ((Val(TxtBasicSalary.Text) + Val(TxtHousAllow.Text)) * Val(perEmp)) / 100
            ' Net adds all five amounts and subtracts the unrounded insurance just written.
            ' Example: basic 1000, housing 500, transport 200, the rest 0 and rate 10 give
            ' insurance (1000+500)*10/100 = 150 and net 1700-150 = 1550. Writing
            ' TxtSocialInsurance does not re-enter this handler because that box is not in its
            ' Handles list.
            TxtNet.Text = Val(TxtBasicSalary.Text) + Val(TxtHostP.Text) + Val(TxtTransAllow.Text) + Val(TxtHousAllow.Text) + Val(TxtOtherAllow.Text) - Val(TxtSocialInsurance.Text)
            TxtSocialInsurance.Text = Math.Round(Val(TxtSocialInsurance.Text), 2)
            ' Each write to TxtNet raises TxtNet_TextChanged, so the words label follows the raw
            ' net and then, if the text differs, the rounded net.
            TxtNet.Text = Math.Round(Val(TxtNet.Text), 2)
    End Sub

    ''' <summary>
    ''' Cultures other than ar-Sa and en-Us leave the label unchanged.
    ''' </summary>
    Private Sub TxtNet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNet.TextChanged
        If currentLanguage = "ar-Sa" Then
            lBLlETTER.Text = Clsmain.tafketArb(Val(TxtNet.Text), CurrName, PartCurr)
        ElseIf currentLanguage = "en-Us" Then
            lBLlETTER.Text = Clsmain.tafketEng(Val(TxtNet.Text), CurrName, PartCurr)
        End If
    End Sub

    ''' <summary>
    ''' Takes the first Currency row with LocalOrForiegn = 0 and stores its Arabic or English names,
    ''' chosen by currentLanguage. With no such row or another culture, CurrName and PartCurr keep
    ''' their earlier values.
    ''' </summary>
    Sub GetCyrrency()
        Dim Myconnection As SqlClient.SqlConnection
        Dim MyCommand As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Dim strSQL As String
        Myconnection = New SqlClient.SqlConnection()
        Myconnection.ConnectionString = SqlConstring
        MyCommand = New SqlClient.SqlCommand
        MyCommand.Connection = Myconnection
        Myconnection.Open()

        strSQL = "SELECT * FROM  Currency where LocalOrForiegn=0"
        MyCommand.CommandText = strSQL
        Dr = MyCommand.ExecuteReader
        If Dr.Read() = True Then
            If currentLanguage = "ar-Sa" Then
                CurrName = Dr("CurrencyName")
                PartCurr = Dr("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = Dr("CurrencyNameEng")
                PartCurr = Dr("CurrencyPartEng")
            End If

        End If
        MyCommand.Dispose()
        Dr.Close()
        Myconnection.Close()

    End Sub

    ''' <summary>
    ''' Digits (48 to 57), the period (46) and backspace (8) pass through. Any other key sets
    ''' Handled, so typing a letter inserts nothing.
    ''' </summary>
    Private Sub TxtBasicSalary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBasicSalary.KeyPress, TxtHostP.KeyPress, TxtHousAllow.KeyPress, TxtOtherAllow.KeyPress, TxtTransAllow.KeyPress, TxtHouersNo.KeyPress, TxtSocialInsurance.KeyPress, TxtHod5year.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub CmbEmpPayment_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpPayment.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DTEndContract.Focus()
        End Select
    End Sub
    Private Sub CmbEmpPayment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpPayment.SelectedIndexChanged

    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    ''' <summary>
    ''' Enter continues the entry order from TxtMajor to DtpDOB.
    ''' </summary>
    Private Sub TxtMajor_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtMajor.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DtpDOB.Focus()
        End Select
    End Sub

    Private Sub TxtHod5year_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtHod5year.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtHouersNo.Focus()
        End Select
    End Sub
    Private Sub DTWorkJob_KeyUp(ByVal sender As Object, _
ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTWorkJob.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbJobID.Focus()
        End Select
    End Sub

    Private Sub CmbEmpCategory_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpCategory.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBranchName.Focus()
        End Select
    End Sub

End Class
