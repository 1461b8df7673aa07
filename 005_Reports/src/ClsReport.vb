''' <summary>
''' Entry point of the reports part: the login screen hands over the session values once
''' (Setvalues), and every screen that prints hands over its report (SetvaluesForReport) before it
''' shows FrmMainReport, which reads them all from ModReport.
''' </summary>
Public Class ClsReport

    Public Sub Setvalues(ConStringR As String, UserIDR As String, BranchIDR As String, FinancialIDR As String, FYearR As String, BranchNameR As String, UserNameR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = FYearR
        NamBranch = BranchNameR
        UserNameEnter = UserNameR
    End Sub

    ''' <summary>
    ''' The report FrmMainReport opens next: the query that fills table TblName (empty when DS is
    ''' already filled), the data set to fill and bind, and the path of the report's layout.
    ''' </summary>
    Public Sub SetvaluesForReport(CmdR As String, DS As DataSet, ReportPathR As String, TblName As String)
        cmd = CmdR
        DSB = DS
        strReportPath = ReportPathR
        Tbl = TblName
    End Sub

End Class
