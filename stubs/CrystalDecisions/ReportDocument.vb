' Stand-in for Crystal Reports: keeps the data and parameters a report is given and shows them in a grid.
Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
    End Class
End Namespace
