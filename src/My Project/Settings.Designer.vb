Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The application settings: the addresses of the two web services, read from iGuide.exe.config.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://services.example/Dashboard/validatedashboard.asmx")>
        Public ReadOnly Property Dashboard_BCDashboard_ValidateDashboard() As String
            Get
                Return CType(Me("Dashboard_BCDashboard_ValidateDashboard"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://services.example/Dashboard/DashboardUploadPanel.asmx")>
        Public ReadOnly Property iGuide_BCDashboardPanel_DashboardUploadPanel() As String
            Get
                Return CType(Me("iGuide_BCDashboardPanel_DashboardUploadPanel"), String)
            End Get
        End Property
    End Class
End Namespace
