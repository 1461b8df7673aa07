Namespace My
    ''' <summary>My.Settings of the Classes part (the accessor MySettings.Designer.vb leaves out).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Classes.My.MySettings
            Get
                Return Global.Classes.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
