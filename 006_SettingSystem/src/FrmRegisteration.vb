' Shows whether the product is registered, and lets the user either register it online or print a
' registration request form. On load, ClsReg gathers system information. The form then locks the
' invoice and key fields if ClsReg.Tocken is set, or leaves online registration available if it is
' not. After that, it posts company and registration details to a remote API when an internet
' connection is detected. The online and print buttons both pass through Valdetion first. A
' successful online post refreshes the form by calling GetRegValueDemo again.
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class FrmRegisteration
    Dim ClsReg As New Classes.ClsRegisteration
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsCom As New Classes.ClsCompanyInfo
    Dim Report As New ReportDocument
    ''' <summary>
    ''' GetRegValueDemo must run first, because it calls ClsReg.GetInformationSystem before
    ''' UpDateRecordHistory reads ClsReg.InKeyNo, CPU and MAT. Any exception from either step is
    ''' swallowed, so the form stays open with whatever state was set before the failure.
    ''' </summary>
    Private Sub FrmRegisteration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            GetRegValueDemo()
            UpDateRecordHistory()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UpDateRecordHistory()
        ' Nothing is sent and no message is shown when the connection check fails. Company details
        ' are loaded for the current BranchID just before they are read into the upload.
        If Clsmain.ConnectToInternet = True Then
            ClsCom.GetCompanyInfo(BranchID)
            Clsmain.POSTAPIUPDATEHISTORY(ClsCom.CompNameArb, ClsCom.CompMobile, ClsCom.CompPhone, ClsCom.CompAddressArb,
                                         ClsCom.CompEmail, ClsCom.CompPersonNo, ClsCom.CompCityName,
                                         ClsCom.CompCitySubName, ClsCom.CompBuildingNo, ClsCom.CompPlotIdNo, ClsCom.CompVatNo,
                                         ClsCom.CompFaxNo, ClsCom.CompPostalZone, ClsReg.InKeyNo, DbPath, UserIdRemote,
                                         UserPasswordRemote,
                                         ClsReg.CPU, ClsReg.MAT, 2, "7.0.0.2", 1)
        End If
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab keystroke, so pressing Enter moves focus to the next control.
    ''' Escape closes the form from any field.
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
    ''' Only controls placed directly on a TabPage two levels below the form are repositioned.
    ''' Top-level controls only have RightToLeft switched on.
    ''' </summary>
    Public Sub flipflop()    'Change the form from LR TO RL, form by form ..

        Dim Ctrl As Control, eCtrl As Control
        For Each Ctrl In Controls
            With Ctrl
                .RightToLeft = RightToLeft.Yes
            End With
            For Each eCtrl In Ctrl.Controls
                If TypeOf eCtrl Is TabPage Then
                    For Each TbpgCtrl As Control In eCtrl.Controls
                        With TbpgCtrl
                            ' Mirrors the position inside the tab page: the new Left is the page
                            ' width minus the control's right edge. For example, on a page 400
                            ' wide, a control at Left 20 with Width 100 moves to Left 280, so its
                            ' 20-pixel margin is now on the right.
                            .Location = New System.Drawing.Point(Val(eCtrl.Width - (TbpgCtrl.Left + TbpgCtrl.Width)), .Top)
                            .RightToLeft = RightToLeft.Yes
                        End With
                    Next
                End If
            Next
        Next
    End Sub

    Private Sub Btnlater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlater.Click
        Me.Close()
    End Sub
    Public Sub GetRegValueDemo()
        Call ClsReg.GetInformationSystem()
        ' Once registered, the fields are filled from ClsReg and locked, and the three action
        ' buttons are disabled. Escape is then the remaining way to close the form.
        If ClsReg.Tocken = True Then
            LblPActive.Text = Clsmain.GetMsg("VerActiveN")
            BtnReOnline.Enabled = False
            Btnlater.Enabled = False
            BtnFax.Enabled = False
            TxtProductNo.Text = ClsReg.InKeyNo
            TxtDateInvoice.Text = ClsReg.InDate
            TxtInvoiceNo.Text = ClsReg.InNo
            TxtInvoiceNo.Enabled = False
            TxtProgramName.Enabled = False
            TxtVersion.Enabled = False
            TxtDateInvoice.Enabled = False
            TxtProductNo.Enabled = False
        Else
            LblPActive.Text = Clsmain.GetMsg("VerNotActiveN")
            BtnReOnline.Enabled = True
        End If
    End Sub
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim strlink As String
        strlink = "http://www.vendor-site.example"
        Process.Start(strlink)
    End Sub

    Private Sub BtnFax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFax.Click
        If Valdetion() = True Then
            PRINTFAX()
        End If
    End Sub
    Private Sub BtnReOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReOnline.Click
        If Valdetion() = True Then
            ' Only the exact reply "Ok" counts as success. Any other reply leaves the form
            ' unchanged and shows no message.
            If ClsReg.PostRegisteration(TxtProductNo.Text, TxtInvoiceNo.Text, TxtDateInvoice.Text, TxtVersion.Text, TxtProgramName.Text) = "Ok" Then
                GetRegValueDemo()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure. That failure focuses its field and shows
    ''' one message, so the user fixes one problem at a time.
    ''' </summary>
    Public Function Valdetion() As Boolean
        Dim Varable As Boolean = True
        If TxtInvoiceNo.Text.Trim = "" Then
            TxtInvoiceNo.Focus()
            MessageBox.Show(Clsmain.GetMsg("EnterInvoiceNo"), Clsmain.GetMsg("HeaderRepN"))
            Varable = False

        ElseIf TxtDateInvoice.Text.Trim = "/  /" Then
            TxtDateInvoice.Focus()
            MessageBox.Show(Clsmain.GetMsg("EnterDate"), Clsmain.GetMsg("HeaderRepN"))
            Varable = False
        ElseIf Len(TxtDateInvoice.Text.Trim) <> 10 Then
            TxtDateInvoice.Focus()
            MessageBox.Show(Clsmain.GetMsg("EnterDate"), Clsmain.GetMsg("HeaderRepN"))
            Varable = False
        ElseIf Len(TxtProductNo.Text.Trim) <> 23 Then
            TxtProductNo.Focus()
            MessageBox.Show(Clsmain.GetMsg("EnterKey"), Clsmain.GetMsg("HeaderRepN"))
            Varable = False
        Else

        End If
        Return Varable
    End Function
    Public Function PRINTFAX()
        Try
            Dim Str As String
            ' The report file is expected in the executable's folder. Any load or print error is
            ' swallowed by the Catch below, so nothing prints and no message appears.
            Str = Application.StartupPath & "\Registreration.rpt"
            Report.Load(Str)
            Dim myParams As ParameterFieldDefinitions
            Dim PVDescrete As New ParameterDiscreteValue
            myParams = Report.DataDefinition.ParameterFields()
            ' SetParameter looks each parameter up by name, so every name here must exist in the
            ' report. Fields this form has no data for receive an empty string or a dash.
            SetParameter(myParams, "ComDataA", "")
            SetParameter(myParams, "CustmNameA", "")
            SetParameter(myParams, "Phone", "")
            SetParameter(myParams, "Fax", "")
            SetParameter(myParams, "Mobile", "")
            SetParameter(myParams, "Email", "")
            SetParameter(myParams, "City", "")
            SetParameter(myParams, "Country", "")
            SetParameter(myParams, "POBox", "")
            SetParameter(myParams, "ZipCode", "")
            SetParameter(myParams, "StorNameA", "")
            SetParameter(myParams, "CityStore", "")
            SetParameter(myParams, "PhoneStore", "")
            SetParameter(myParams, "AddressStore", "")
            SetParameter(myParams, "BillNo", TxtInvoiceNo.Text)
            SetParameter(myParams, "BillDate", TxtDateInvoice.Text)
            SetParameter(myParams, "ProcType", "-")
            SetParameter(myParams, "ManProc", "-")
            SetParameter(myParams, "SerialNo", ClsReg.CPU)
            SetParameter(myParams, "MainB", ClsReg.MAT)
            SetParameter(myParams, "ManBord", "-")
            SetParameter(myParams, "ProgName", TxtProgramName.Text)
            SetParameter(myParams, "Version", TxtVersion.Text)
            SetParameter(myParams, "ProductNo", TxtProductNo.Text)
            SetParameter(myParams, "SerialnNoProduct", "Demo")

            Report.PrintOptions.NoPrinter = False
            ' The printer name comes from a stored setting under the key "printreport".
            ' PrintToPrinter(1, True, 0, 0) prints one collated copy, and start and end pages of 0
            ' mean all pages.
            Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printreport")
            Report.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Walks the control tree depth-first, disabling every TextBox and ComboBox at any nesting
    ''' depth. Containers themselves stay enabled.
    ''' </summary>
    Public Sub EnableFalseTextBox(root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)     ' Recursive call for controls contained within this control

            If TypeOf ctrl Is TextBox Then
                Dim tbox As TextBox = DirectCast(ctrl, TextBox)
                tbox.Enabled = False
            End If

            If TypeOf ctrl Is ComboBox Then
                Dim tbox As ComboBox = DirectCast(ctrl, ComboBox)
                tbox.Enabled = False
            End If

        Next ctrl
    End Sub
    Sub SetParameter(ByVal paramDef As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions, _
   ByVal paramName As String, _
   ByVal paramValue As Object)
        ' Assign parameters
        Dim paramFld As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
        Dim paramVal As CrystalDecisions.Shared.ParameterValues

        ' Retrieve the parameter field based on name
        paramFld = paramDef.Item(paramName)

        ' Retrieve the parameter field's value collection
        paramVal = paramFld.CurrentValues

        ' Create a new object to hold the parameter value
        Dim paramDiVal As New CrystalDecisions.Shared.ParameterDiscreteValue

        ' Set the value of the parameter
        paramDiVal.Value = paramValue

        ' Add the parameter to the field's value collection
        paramVal.Add(paramDiVal)

        ' Apply the new values to the parameter field definition
        paramFld.ApplyCurrentValues(paramVal)
    End Sub
    ''' <summary>
    ''' Unlike Valdetion, this check does not trim the key, so leading or trailing spaces count
    ''' toward the 23 characters. It checks only the product key.
    ''' </summary>
    Public Function ValdReg() As Boolean
        Dim Varable As Boolean = True
        If Len(TxtProductNo.Text) <> 23 Then
            Varable = False
            MessageBox.Show(Clsmain.GetMsg("EnterKeyN"), Clsmain.GetMsg("HeaderRepN"))
        Else

        End If
        Return Varable
    End Function

End Class
