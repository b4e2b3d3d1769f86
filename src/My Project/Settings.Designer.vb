Namespace My

    ' User-scoped settings: the chosen driver's ProgID (bwf), its name (ascom_name), the picked log
    ' file (dFile) and Create Log (ckbxLog_). My.Settings.Save() keeps them for the next start.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property bwf() As String
            Get
                Return CType(Me("bwf"), String)
            End Get
            Set(ByVal value As String)
                Me("bwf") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ascom_name() As String
            Get
                Return CType(Me("ascom_name"), String)
            End Get
            Set(ByVal value As String)
                Me("ascom_name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property dFile() As String
            Get
                Return CType(Me("dFile"), String)
            End Get
            Set(ByVal value As String)
                Me("dFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ckbxLog_() As Boolean
            Get
                Return CType(Me("ckbxLog_"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ckbxLog_") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.SkyAlertSafetyMonitorTester.My.MySettings
            Get
                Return Global.SkyAlertSafetyMonitorTester.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
