Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The program's settings (app.config): the web service's address and the one the login falls
    ''' back to when the first call fails, and the FTP server of the automatic update.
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
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8181/Admin/Admin.asmx")>
        Public ReadOnly Property ZalteTix_Admin_Web_Admin() As String
            Get
                Return CType(Me("ZalteTix_Admin_Web_Admin"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8181/Admin/Admin.asmx")>
        Public ReadOnly Property Admin_Web_Respaldo() As String
            Get
                Return CType(Me("Admin_Web_Respaldo"), String)
            End Get
        End Property
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ftp://127.0.0.1:14147/")>
        Public ReadOnly Property Ftp_Actualizacion_Local() As String
            Get
                Return CType(Me("Ftp_Actualizacion_Local"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("ftp://127.0.0.1:14147/")>
        Public ReadOnly Property Ftp_Actualizacion() As String
            Get
                Return CType(Me("Ftp_Actualizacion"), String)
            End Get
        End Property
    End Class
End Namespace
