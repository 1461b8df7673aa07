' Wraps the ComplexOrderEng report so the Crystal Reports engine can hold it as a cached report
' source. CreateReport supplies each document. The engine reads IsCacheable, ShareDBLogonInfo and
' CacheTimeOut to decide how to keep that document, and all three answer with constants whatever
' is assigned to them.
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' The designer takes its toolbox icon from the report.bmp resource next to the ExportOptions type.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedComplexOrderEng
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()

        MyBase.New()

    End Sub

    Public Overridable Function CreateReport _
            () As CrystalDecisions.CrystalReports.Engine.ReportDocument _
            Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        Dim reportObj As ComplexOrderEng = New ComplexOrderEng()
        ' No instance is reused: each call creates a new report and passes this component's Site
        ' to it.
        reportObj.Site = Site
        Return reportObj

    End Function


    Public Overridable Function GetCustomizedCacheKey _
            (ByVal request As CrystalDecisions.Shared.RequestContext) As String _
            Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey

        ' Nothing from the request feeds into the key, because the argument goes unused.
        Dim key As String = Nothing

        Return key

    End Function

    Public Overridable Property IsCacheable() As Boolean _
            Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable

        Get
            Return True
        End Get

        Set(Value As Boolean)
        End Set

    End Property


    Public Overridable Property ShareDBLogonInfo() As Boolean _
            Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo

        Get
            Return False
        End Get

        Set(Value As Boolean)
        End Set

    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan _
            Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut

        Get
            ' The timeout comes from the shared constant rather than a per-report value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get

        Set(Value As TimeSpan)
        End Set

    End Property

End Class
