Namespace My

    ''' <summary>
    ''' The program's settings. InstallDir is the save folder: user-scoped, so My.Settings.Save
    ''' keeps it in the user's user.config across restarts.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property InstallDir() As String
            Get
                Return CType(Me("InstallDir"), String)
            End Get
            Set(ByVal value As String)
                Me("InstallDir") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.CreateAJAD.My.MySettings
            Get
                Return Global.CreateAJAD.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
