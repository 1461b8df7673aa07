' Shows, prints and exports a Crystal Reports document bound to the shared dataset DSB, which is
' filled from SQL Server. On load the form reads system settings and fills company header data.
' Depending on the shared XValue it may run one of two special queries. It then lets PRINTANYTABLE
' run the caller's query, load the report file, push parameters, pick printer and paper from
' stored settings, and either ask before printing or print at once. Callers hand values in through
' the GetValue methods before the form loads, and PRINTANYTABLE clears most of them when it
' finishes. The same ReportDocument is reused by the export buttons, which write PDF, Excel, Word
' or XML files, open them, or pass a PDF on for e-mail or WhatsApp sending.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports Classes.ClsSettingSystem
Imports System.IO
Imports Classes.ClsWhatsAppBus

Public Class FrmMainReport
    ''' <summary>
    ''' Helper used for messages, registry lookups, paper sizes, mobile checks and the upload call
    ''' in the e-mail handler.
    ''' </summary>
    Dim Clsmain As Classes.ClsClasses = New Classes.ClsClasses()
    ''' <summary>
    ''' Holds system settings; it is only populated once GetSettingSystem runs at the start of Load,
    ''' and later code reads ShowBranchData, PrintNameCom and PriceDeci from it.
    ''' </summary>
    Dim ClsSys As New Classes.ClsSettingSystem
    Dim ClsWApp As New Classes.ClsWhatsAppBus

    ''' <summary>
    ''' One ReportDocument per form instance. Whichever Load call ran last is the report that is
    ''' shown, printed and exported by every button.
    ''' </summary>
    Dim Report As ReportDocument = New ReportDocument()
    Dim ParamFields As ParameterFieldDefinitions
    Dim NamePrinter As String = ""
    ''' <summary>
    ''' Zero makes PRINTANYTABLE show the viewer and ask before printing. Any other value prints
    ''' straight to the printer and closes the form without asking.
    ''' </summary>
    Public Perview As Integer = 0 '//إذا كانت 0 فهذا عناصر وإذا كانت 1 فهذا معاينة للطباعة
    ''' <summary>
    ''' Sent unchanged as the report's CopyNo parameter; it does not change how many copies
    ''' PrintToPrinter sends, which is always one.
    ''' </summary>
    Public CopyNo As String = "0"
    ''' <summary>
    ''' When not empty, the e-mail and WhatsApp buttons export to a fixed folder under this name
    ''' instead of asking for a file name.
    ''' </summary>
    Public FrmValueDetials As String = ""

    Private Sub FrmMainReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Settings must load before CompantName and PRINTANYTABLE, since both read values from
        ' ClsSys.
        ClsSys.GetSettingSystem()
        CompantName()

        ' XValue 4 and 2 fill an extra table and load their own report file before the general
        ' path runs. Every value, these two included, then continues into PRINTANYTABLE.
        If XValue = 4 Then
            FillInventoryCheck()
        ElseIf XValue = 2 Then
            FillProductionExpress()
        End If

        PRINTANYTABLE()

    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab so Enter moves focus to the next control, and lets Escape close the
    ''' form. No value is returned explicitly, so the function yields False and the key is not
    ''' marked as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        '//لجعل الانتر يفعل التاب
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        '//لجعل الاسكيب يقفل الشاشة
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' The GetValue family only copies arguments into shared variables. One of them must be called
    ''' before the form is shown, because Load reads XValue, XText and the NameR values.
    ''' </summary>
    Sub GetValueHi(ByVal PNo As String, ByVal Ptext As String, ByVal CostHiR As Boolean)
        XValue = PNo
        XText = Ptext
        CostHi = CostHiR
    End Sub

    ''' <summary>
    ''' Unlike GetValueHi, the cost flag arrives here as a string and is stored as is. BalAcc set
    ''' here feeds the PerBal report parameter.
    ''' </summary>
    Sub GetValueHi5(ByVal PNo As String, ByVal Ptext As String, ByVal Name As String, ByVal Name1 As String, ByVal CostHiR As String, ByVal BalAR As String)
        XValue = PNo
        XText = Ptext

        NameR = Name
        NameR1 = Name1
        CostHi = CostHiR
        BalAcc = BalAR
    End Sub

    ''' <summary>
    ''' Same as GetValueHi, and it also stores FrmR into FrmPer, which PRINTANYTABLE clears
    ''' afterwards.
    ''' </summary>
    Sub GetValueFrmHide(ByVal PNo As String, ByVal Ptext As String, ByVal FrmR As String, ByVal CostHiR As Boolean)
        XValue = PNo
        XText = Ptext
        FrmPer = FrmR
        CostHi = CostHiR
    End Sub

    '//لتمرير اي متغير او اي اسم كان
    Sub GetValue(ByVal PNo As String, ByVal Ptext As String, ByVal Name As String, ByVal Name1 As String, ByVal Name2 As String)
        XValue = PNo
        XText = Ptext
        NameR = Name
        NameR1 = Name1
        NameR2 = Name2
    End Sub

    ''' <summary>
    ''' Loads the company header row into DSB table ViewCompanyData and copies its e-mail and phone
    ''' into the text boxes used by the send buttons.
    ''' </summary>
    Private Sub CompantName()
        Try
            Dim Sql = ""
            ' With branch data on, the branch view's columns are aliased to the same names
            ' ViewCompanyData uses, so the report sees one table shape either way. Emails still
            ' comes from CompanyInformation through a subquery.
            If ClsSys.ShowBranchData = "True" Then
                Sql = "SELECT 0 as CompanyCode,CountryID,CityID,BWMobile as Phone,BWFax as Fax,(Select Emails from CompanyInformation) as Emails,BWZip as PBox,BWBrWaName as CINameArb,BWBrWaNameEng as CINameEng,BWAddress as CIAddressArb," _
                       & "BWAddressEng as CIAddressEng, BWImage as CIImage, BWVatNo as CIVATNo,CConNameEng,CConNameArb,CityNameArb,CityNameEng,BWBulidNo as CIBulidNo,BWIdnitityNo as TypeDefiNo,BWExtraNo as CIExtraNo,BWIDistrict as CIDistrict from View_BranchData Where BWCode=@BWCode and BWType=0"
            Else
                Sql = "SELECT CompanyCode,CountryID,CityID,Phone,Fax,Emails,PBox,CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,CIVATNo,CIBulidNo,TypeDefiNo,CIExtraNo,CIDistrict FROM ViewCompanyData"
            End If

            Dim sqlcon As New SqlClient.SqlConnection(SqlConstring)
            Dim dataadapter1 As New SqlClient.SqlDataAdapter(Sql, sqlcon)
            ' The parameter is added in both cases but only the branch query references @BWCode,
            ' which is matched against the shared BranchID.
            dataadapter1.SelectCommand.Parameters.AddWithValue("@BWCode", BranchID)
            ' Clearing an existing table stops a second Fill from appending another copy of the
            ' company row.
            If DSB.Tables("ViewCompanyData") Is Nothing Then
            Else
                DSB.Tables("ViewCompanyData").Clear()
            End If
            dataadapter1.Fill(DSB, "ViewCompanyData")

            ' Reads only the first row. If the query returns nothing, Rows(0) throws and the empty
            ' Catch leaves both text boxes as they were.
            TxtEmail.Text = DSB.Tables("ViewCompanyData").Rows(0)("Emails")
            TxtMobile.Text = DSB.Tables("ViewCompanyData").Rows(0)("Phone")
            dataadapter1.Dispose()
            sqlcon.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Main print path. It fills the caller's query into DSB, loads strReportPath, sets parameters
    ''' and the printer, then shows, asks or prints, and resets the shared caller values.
    ''' </summary>
    Public Function PRINTANYTABLE()
        Try
            Dim sqlcon As New SqlClient.SqlConnection
            sqlcon.ConnectionString = SqlConstring
            Try

                ' An empty cmd skips the query, so the report uses only what DSB already holds,
                ' such as the company table and any table filled for XValue 2 or 4.
                If cmd = "" Then
                Else
                    Dim dataadapter1 As New SqlClient.SqlDataAdapter(cmd, sqlcon)
                    ' Fill adds into the table named by Tbl. Rows from an earlier fill of the same
                    ' name are not cleared here.
                    dataadapter1.Fill(DSB, Tbl)
                    dataadapter1.Dispose()

                    sqlcon.Close()
                    '//حصر رقم الموبيل في فواتير المبيعات لعرضة في الشريط
                    If Tbl = "ViewAllInvoice_InvoiceDetails" Then
                        TxtMobile.Text = DSB.Tables(Tbl).Rows(0)("MobileCustomer")
                    End If

                End If

            Catch ex As Exception
            End Try

            Report.Load(strReportPath)

            ' The whole dataset is bound, so every table filled so far, including the company
            ' header, is available to the report by table name.
            Report.SetDataSource(DSB)
            ParamFields = Report.DataDefinition.ParameterFields

            Try
                ' Per2 depends on the report type in XValue. For example, XValue 3 with NameR set
                ' to "A" sends "  A  " with two spaces on each side, while 4 sends NameR1 instead.
                ' Any other value leaves Per2 unset.
                If XValue = 3 Then
                    SetParameter(ParamFields, "Per2", "  " & NameR & "  ")
                ElseIf XValue = 4 Then
                    SetParameter(ParamFields, "Per2", NameR1)

                ElseIf XValue = 10 Or XValue = 9 Then
                    SetParameter(ParamFields, "Per2", NameR)
                ElseIf XValue = 11 Then
                    SetParameter(ParamFields, "Per2", NameR)
                ElseIf XValue = 16 Then
                    SetParameter(ParamFields, "Per2", "  " & NameR & "  ")

                End If
            Catch ex As Exception
            End Try

            ' Each parameter has its own Try, so a report that fails on one parameter, for example
            ' because it does not define it, still receives all the others.
            Try
                SetParameter(ParamFields, "Per1", XText)
            Catch ex As Exception

            End Try


            Try
                SetParameter(ParamFields, "Per3", NameR1)
            Catch ex As Exception
            End Try

            Try
                SetParameter(ParamFields, "Per4", NameR2)
            Catch ex As Exception
            End Try

            Try
                SetParameter(ParamFields, "User", UserNameEnter)
            Catch ex As Exception

            End Try
            Try
                SetParameter(ParamFields, "CopyNo", CopyNo)
            Catch ex As Exception

            End Try

            Try
                SetParameter(ParamFields, "Per", ClsSys.PrintNameCom)
            Catch ex As Exception

            End Try


            Try
                SetParameter(ParamFields, "CO", CostHi)
            Catch ex As Exception
            End Try
            Try
                SetParameter(ParamFields, "PerBal", BalAcc)
            Catch ex As Exception
            End Try
            Try
                ' Decimal places are derived from the length of the price format. For example, a
                ' PriceDeci of "0.00" has length 4, so DeP becomes 2.
                SetParameter(ParamFields, "DeP", Val(Len(ClsSys.PriceDeci)) - 2)
            Catch ex As Exception

            End Try
            Try
                SetParameter(ParamFields, "Letter", NameR1)
            Catch ex As Exception

            End Try

            ' Must run after Report.Load, since it writes paper size and orientation onto the
            ' loaded report's print options.
            PrintName()

            ' An empty name leaves the printer chosen by the report itself.
            If NamePrinter <> "" Then
                Report.PrintOptions.NoPrinter = False
                Report.PrintOptions.PrinterName = NamePrinter
            End If

            CrystalReportViewer1.ReportSource = Report
            If Perview = 0 Then
                ' XValue is compared with the string "11" while other checks use numbers. Visual
                ' Basic converts between the two, so both forms match the same value.
                If XValue = "11" Then
                Else
                    CrystalReportViewer1.Zoom(1)
                End If
                Dim MsgQ = ""
                ' The prompt shows the chosen printer name under the message. Answering No leaves
                ' the viewer open so the user can export instead.
                MsgQ = MessageBox.Show(Clsmain.GetMsg("PrintDoc") & vbNewLine & NamePrinter, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If MsgQ = vbYes Then
                    ' Prints one collated copy; start and end page 0 mean the whole report.
                    Report.PrintToPrinter(1, True, 0, 0)
                    Me.Close()
                End If
            Else
                Report.PrintToPrinter(1, True, 0, 0)
                Me.Close()
            End If

            ' Clears the shared caller values so the next report does not inherit them. CostHi and
            ' BalAcc are not cleared here, and this reset is skipped if anything above throws into
            ' the outer Catch.
            XValue = 0
            XText = ""
            NameR = ""
            NameR1 = ""
            NameR2 = ""
            FrmPer = ""
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Chooses printer and paper from per-application registry keys grouped by XValue. 11 uses the
    ''' cashier printer only; 10, 14 and 1 use the invoice keys; 13 and 16 use the voucher keys;
    ''' anything else uses the report keys.
    ''' </summary>
    Sub PrintName()

        Try
            Dim NamePaper As String = ""
            If XValue = "11" Then
                NamePrinter = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier")
            ElseIf XValue = "10" Or XValue = "14" Or XValue = "1" Then
                NamePrinter = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printinvoice")
                ' Val turns the stored size into a number before it goes into a string variable.
                ' The comparisons below convert it back, so a stored "2" selects A5 landscape.
                NamePaper = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintinvoice"))

                ' Size 1 is A4, 2 is A5 landscape, 3 is Letter, and 4 looks up a named custom
                ' paper on the chosen printer. Any other value keeps the paper settings stored in
                ' the report.
                If NamePaper = 1 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperA4
                ElseIf NamePaper = 2 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperA5
                    Report.PrintOptions.PaperOrientation = PaperOrientation.Landscape

                ElseIf NamePaper = 3 Then

                    Report.PrintOptions.PaperSize = PaperSize.PaperLetter
                ElseIf NamePaper = 4 Then
                    ' Invoices use the custom paper name "inventortech", while the voucher and
                    ' report branches below use "inventortechR".
                    Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(NamePrinter, "inventortech")

                End If
            ElseIf XValue = "13" Or XValue = "16" Then
                NamePrinter = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printvouchars")
                NamePaper = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintvouchars"))

                If NamePaper = 1 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperA4

                ElseIf NamePaper = 2 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperA5
                    Report.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                ElseIf NamePaper = 3 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperLetter
                ElseIf NamePaper = 4 Then
                    Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(NamePrinter, "inventortechR")
                End If
            Else
                NamePrinter = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printreport")
                NamePaper = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintreport"))

                If NamePaper = 1 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperA4
                ElseIf NamePaper = 2 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperA5
                    Report.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                ElseIf NamePaper = 3 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperLetter
                ElseIf NamePaper = 4 Then
                    Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(NamePrinter, "inventortechR")
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the named parameter and appends a discrete value to its current values, then
    ''' reapplies them. Calling it twice for the same name leaves two values on that parameter.
    ''' </summary>
    Public Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions, _
                 ByVal paramName As String, ByVal paramValue As Object)
        'Get the specified parameter definition from the ParameterFieldDefinitions collection.
        'Store the resulting parameter definition in a ParameterFieldDefinition object.
        Dim paramField As ParameterFieldDefinition = paramDef.Item(paramName)
        'Store the parameter's current values in a ParameterValues object.
        Dim paramVals As ParameterValues = paramField.CurrentValues
        'An object to store the current values after the new value has been set
        Dim newParamVal As New ParameterDiscreteValue()
        'Set the value of the parameter.
        newParamVal.Value = paramValue
        'Add the new parameter value to the ParameterValues object.
        paramVals.Add(newParamVal)
        'Apply the ParameterValues object to the parameter definition.
        paramField.ApplyCurrentValues(paramVals)
    End Sub


    ''' <summary>
    ''' For XValue 2, fills table CostProductionE with the production cost lines recorded for
    ''' invoice NameR in the current branch, then loads RptProductionExpress.rpt from the program
    ''' folder.
    ''' </summary>
    Private Sub FillProductionExpress()
        Try
            Dim Sql As String

            Dim sqlcon As New SqlConnection
            Dim dataadapter1 As SqlDataAdapter

            Dim SqlComma As SqlCommand = New SqlCommand()

            sqlcon.ConnectionString = SqlConstring

            If sqlcon.State = ConnectionState.Closed Then
                sqlcon.Open()
            End If

            SqlComma = sqlcon.CreateCommand
            SqlComma.CommandType = CommandType.Text

            ' Lists only costs that have a row in ExpensesProduction for this invoice. The amount
            ' falls back to 0 through isnull, the notes may be null, and the name is joined with
            ' the account name using " | ". Each subquery must match at most one row per cost, or
            ' SQL Server raises an error and the Catch leaves the table unfilled.
            SqlComma.CommandText = "Select CostType,CostNo,CostName +' | '+ AccName as CostName,CostPercent, isnull((Select CostAmount  from ExpensesProduction where ExpensesProduction.CostNo=View_CostProduction.CostNo and ExpensesProduction.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ),0) as Amount,(Select CostNotes from ExpensesProduction where ExpensesProduction.CostNo=View_CostProduction.CostNo and ExpensesProduction.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ) as Notes from View_CostProduction where CostNo in (Select CostNo from ExpensesProduction where BranchID=@BranchID and InvoiceCode=@InvoiceCode)"
            SqlComma.Parameters.AddWithValue("@InvoiceCode", NameR)
            SqlComma.Parameters.AddWithValue("@BranchID", BranchID)

            ' The adapter is built from the text and then given SqlComma as its select command, so
            ' the query runs with the two parameters attached.
            dataadapter1 = New SqlDataAdapter(SqlComma.CommandText, sqlcon)
            dataadapter1.SelectCommand = SqlComma

            ' The connection was opened above, so Fill leaves it open and the Close after loading
            ' the report is what ends it.
            dataadapter1.Fill(DSB, "CostProductionE")

            Sql = Application.StartupPath & "\RptProductionExpress.rpt"
            Report.Load(Sql)
            Report.SetDataSource(DSB)
            SqlComma.Dispose()
            sqlcon.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' For XValue 4, runs stored procedure InventoryOfChecks for date NameR, the current branch and
    ''' financial year, fills table InventoryOfChecks1, and loads RptCashChecks.rpt from the program
    ''' folder.
    ''' </summary>
    Private Sub FillInventoryCheck()
        Try
            Dim Sql As String

            Dim sqlcon As New SqlConnection
            Dim dataadapter1 As SqlDataAdapter

            Dim SqlComma As SqlCommand = New SqlCommand()

            sqlcon.ConnectionString = SqlConstring

            If sqlcon.State = ConnectionState.Closed Then
                sqlcon.Open()
            End If


            SqlComma = sqlcon.CreateCommand
            SqlComma.CommandType = CommandType.StoredProcedure

            SqlComma.CommandText = "InventoryOfChecks"

            ' NameR is passed as a plain string, so SQL Server has to convert it to whatever type
            ' the procedure declares for @DateFrom.
            SqlComma.Parameters.AddWithValue("@DateFrom", NameR)

            SqlComma.Parameters.AddWithValue("@BranchID", BranchID)
            SqlComma.Parameters.AddWithValue("@FileYearID", FinancialID)

            dataadapter1 = New SqlDataAdapter(SqlComma.CommandText, sqlcon)
            dataadapter1.SelectCommand = SqlComma

            dataadapter1.Fill(DSB, "InventoryOfChecks1")

            Sql = Application.StartupPath & "\RptCashChecks.rpt"
            Report.Load(Sql)
            Report.SetDataSource(DSB)
            SqlComma.Dispose()
            sqlcon.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Exports the current report to a PDF chosen by the user, remembers the path in LinkLabel1 and
    ''' opens it. Cancelling the dialog does nothing, and export errors are swallowed.
    ''' </summary>
    Private Sub BtnPdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPdf.Click
        Try
            Dim saveFile As New SaveFileDialog
            Dim fileName As String
            saveFile.Title = "Save File"
            saveFile.FileName = ""
            saveFile.Filter = "PDF File | *.pdf"

            If saveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                fileName = saveFile.FileName

                Dim exopts As ExportOptions
                Dim DDO As New DiskFileDestinationOptions
                Dim PdfFormatOptions As PdfRtfWordFormatOptions = New PdfRtfWordFormatOptions

                DDO.DiskFileName = fileName
                ' ExportOptions is taken from the report and changed in place, so these settings
                ' stay on Report until another export overwrites them.
                exopts = Report.ExportOptions

                LinkLabel1.Text = fileName
                With exopts
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = DDO
                    .FormatOptions = PdfFormatOptions
                End With

                Report.Export()
                OpenDoc()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the last exported file with the program Windows associates with its extension. Nothing
    ''' happens when no path is stored or the file is gone.
    ''' </summary>
    Sub OpenDoc()
        If LinkLabel1.Text = "" Then
        Else
            If File.Exists(LinkLabel1.Text) Then
                Process.Start(LinkLabel1.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the PDF export but in Excel format. The filter offers only .xls.
    ''' </summary>
    Private Sub BtnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcel.Click
        Try
            Dim saveFile As New SaveFileDialog
            Dim fileName As String
            saveFile.Title = "Save File"
            saveFile.FileName = ""
            saveFile.Filter = "Excel Files | *.xls"

            If saveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                fileName = saveFile.FileName

                Dim exopts As ExportOptions
                Dim DDO As New DiskFileDestinationOptions
                Dim PdfFormatOptions As New ExcelFormatOptions

                DDO.DiskFileName = fileName
                exopts = Report.ExportOptions

                LinkLabel1.Text = fileName
                With exopts
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = DDO
                    .FormatOptions = PdfFormatOptions
                End With

                Report.Export()
                OpenDoc()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same export flow in Word format; the content is Word whichever of the offered extensions is
    ''' picked.
    ''' </summary>
    Private Sub BtnWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWord.Click
        Try
            Dim saveFile As New SaveFileDialog
            Dim fileName As String
            saveFile.Title = "Save File"
            saveFile.FileName = ""
            saveFile.Filter = "Office Files|*.doc;*.xls;*.ppt"

            If saveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                fileName = saveFile.FileName

                Dim exopts As ExportOptions
                Dim DDO As New DiskFileDestinationOptions
                Dim PdfFormatOptions As New PdfRtfWordFormatOptions

                DDO.DiskFileName = fileName
                exopts = Report.ExportOptions

                LinkLabel1.Text = fileName
                With exopts
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.WordForWindows
                    .DestinationOptions = DDO
                    .FormatOptions = PdfFormatOptions
                End With

                Report.Export()
                OpenDoc()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same export flow writing the report's XML export format.
    ''' </summary>
    Private Sub BtnXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnXml.Click
        Try
            Dim saveFile As New SaveFileDialog
            Dim fileName As String
            saveFile.Title = "Save File"
            saveFile.FileName = ""
            saveFile.Filter = "XML Files|*.xml"

            If saveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                fileName = saveFile.FileName


                Dim exopts As ExportOptions
                Dim DDO As New DiskFileDestinationOptions
                Dim PdfFormatOptions As New XmlExportFormatOptions

                DDO.DiskFileName = fileName
                exopts = Report.ExportOptions


                LinkLabel1.Text = fileName

                With exopts
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Xml

                    .DestinationOptions = DDO
                    .FormatOptions = PdfFormatOptions
                End With

                Report.Export()
                OpenDoc()
            End If
        Catch ex As Exception
        End Try
    End Sub

    '//لحفظ المستند وارسالها كمرفق في البريد
    Private Sub BtnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEmail.Click
        ' An empty address only moves focus to the field, so nothing is exported or sent.
        If TxtEmail.Text.Trim = "" Then
            TxtEmail.Focus()
        Else
            If FrmValueDetials <> "" Then

                '//الحفظ ضمن مجلد الاكسس
                Dim PathAccess As String = "C:\DocPdf"
                ' The fixed folder is created on first use. The file name is FrmValueDetials plus
                ' .pdf, so a repeat send for the same value writes to the same path.
                If Not Directory.Exists(PathAccess) Then
                    Directory.CreateDirectory(PathAccess)
                End If

                Dim fileName As String
                fileName = "C:\DocPdf\" & FrmValueDetials & ".pdf"

                Dim exopts As ExportOptions
                Dim DDO As New DiskFileDestinationOptions
                Dim PdfFormatOptions As New PdfRtfWordFormatOptions

                DDO.DiskFileName = fileName
                exopts = Report.ExportOptions


                LinkLabel1.Text = fileName

                With exopts
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = DDO
                    .FormatOptions = PdfFormatOptions
                End With

                Report.Export()

                ' The exported file path, the address typed in TxtEmail and the file name without
                ' folder or extension are handed to the upload routine.
                Clsmain.UploadGoogleDriveDoc(fileName, TxtEmail.Text, Path.GetFileNameWithoutExtension(fileName))
            Else
                ' Without FrmValueDetials the user picks the PDF location; cancelling sends
                ' nothing.
                Dim saveFile As New SaveFileDialog
                Dim fileName As String
                saveFile.Title = "Save File"
                saveFile.FileName = ""
                saveFile.Filter = "PDF File | *.pdf"

                If saveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                    fileName = saveFile.FileName


                    Dim exopts As ExportOptions
                    Dim DDO As New DiskFileDestinationOptions
                    Dim PdfFormatOptions As New PdfRtfWordFormatOptions

                    DDO.DiskFileName = fileName
                    exopts = Report.ExportOptions


                    LinkLabel1.Text = fileName

                    With exopts
                        .ExportDestinationType = ExportDestinationType.DiskFile
                        .ExportFormatType = ExportFormatType.PortableDocFormat
                        .DestinationOptions = DDO
                        .FormatOptions = PdfFormatOptions
                    End With

                    Report.Export()

                    Clsmain.UploadGoogleDriveDoc(fileName, TxtEmail.Text, Path.GetFileNameWithoutExtension(fileName))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the e-mail handler but sends to the mobile in TxtMobile, which holds the company
    ''' phone or, for sales invoices, the customer's mobile. Unlike the e-mail handler, errors here
    ''' are swallowed.
    ''' </summary>
    Private Sub BtnWhats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWhats.Click
        Try
            If TxtMobile.Text.Trim = "" Then
                TxtMobile.Focus()
            Else
                If FrmValueDetials <> "" Then

                    Dim PathAccess As String = "C:\DocPdf"
                    If Not Directory.Exists(PathAccess) Then
                        Directory.CreateDirectory(PathAccess)
                    End If

                    Dim fileName As String
                    fileName = "C:\DocPdf\" & FrmValueDetials & ".pdf"

                    Dim exopts As ExportOptions
                    Dim DDO As New DiskFileDestinationOptions
                    Dim PdfFormatOptions As New PdfRtfWordFormatOptions

                    DDO.DiskFileName = fileName
                    exopts = Report.ExportOptions
                    LinkLabel1.Text = fileName
                    With exopts
                        .ExportDestinationType = ExportDestinationType.DiskFile
                        .ExportFormatType = ExportFormatType.PortableDocFormat
                        .DestinationOptions = DDO
                        .FormatOptions = PdfFormatOptions
                    End With

                    Report.Export()

                    ' The number first passes through CheckMobileCustomer. Here the file name
                    ' keeps its .pdf extension, while the e-mail path drops it.
                    ClsWApp.SendWhatsApp(LinkLabel1.Text, Clsmain.CheckMobileCustomer(TxtMobile.Text), Path.GetFileName(fileName))
                Else
                    Dim saveFile As New SaveFileDialog
                    Dim fileName As String
                    saveFile.Title = "Save File"
                    saveFile.FileName = ""
                    saveFile.Filter = "PDF File | *.pdf"

                    If saveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                        fileName = saveFile.FileName
                        Dim exopts As ExportOptions
                        Dim DDO As New DiskFileDestinationOptions
                        Dim PdfFormatOptions As New PdfRtfWordFormatOptions

                        DDO.DiskFileName = fileName
                        exopts = Report.ExportOptions
                        LinkLabel1.Text = fileName
                        With exopts
                            .ExportDestinationType = ExportDestinationType.DiskFile
                            .ExportFormatType = ExportFormatType.PortableDocFormat
                            .DestinationOptions = DDO
                            .FormatOptions = PdfFormatOptions
                        End With

                        Report.Export()

                        ' Same send as the fixed-folder branch, using the path the user chose in
                        ' the dialog.
                        ClsWApp.SendWhatsApp(LinkLabel1.Text, Clsmain.CheckMobileCustomer(TxtMobile.Text), Path.GetFileName(fileName))
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub
End Class
