Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LeftFilter() As String
            Get
                Return CType(Me("LeftFilter"), String)
            End Get
            Set(ByVal value As String)
                Me("LeftFilter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LeftFiltDirectory() As String
            Get
                Return CType(Me("LeftFiltDirectory"), String)
            End Get
            Set(ByVal value As String)
                Me("LeftFiltDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RightFilt() As String
            Get
                Return CType(Me("RightFilt"), String)
            End Get
            Set(ByVal value As String)
                Me("RightFilt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RightFiltDirectory() As String
            Get
                Return CType(Me("RightFiltDirectory"), String)
            End Get
            Set(ByVal value As String)
                Me("RightFiltDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property AddFilesDirectory() As String
            Get
                Return CType(Me("AddFilesDirectory"), String)
            End Get
            Set(ByVal value As String)
                Me("AddFilesDirectory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property OutputFolder() As String
            Get
                Return CType(Me("OutputFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("OutputFolder") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.EQfiltering.My.MySettings
            Get
                Return Global.EQfiltering.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
