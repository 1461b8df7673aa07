Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' Settings of the reports part. The table adapters' connection strings are the connection the
    ''' program logged in with (ModReport.SqlConstring), not a fixed server.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        Public ReadOnly Property DBIN_2019ConnectionString() As String
            Get
                Return Global.Reports.ModReport.SqlConstring
            End Get
        End Property

        Public ReadOnly Property DBV7_2022ConnectionString() As String
            Get
                Return Global.Reports.ModReport.SqlConstring
            End Get
        End Property
    End Class
End Namespace
