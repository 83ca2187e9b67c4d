'------------------------------------------------------------------------------
' The settings of ServicioCorreos (My Project/Settings.settings): where the mail goes out (SMTP)
' and where the mail-credits service answers. Application settings; a program's config file may
' set them in its applicationSettings section "ServicioCorreos.My.MySettings".
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Public NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The SMTP server (here the local aiosmtpd).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>
        Public ReadOnly Property SmtpServidor() As String
            Get
                Return CType(Me("SmtpServidor"), String)
            End Get
        End Property

        ''' <summary>Its port.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2525")>
        Public ReadOnly Property SmtpPuerto() As Integer
            Get
                Return CType(Me("SmtpPuerto"), Integer)
            End Get
        End Property

        ''' <summary>Whether the connection is secured with STARTTLS (the local server speaks plain SMTP).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public ReadOnly Property SmtpSsl() As Boolean
            Get
                Return CType(Me("SmtpSsl"), Boolean)
            End Get
        End Property

        ''' <summary>The account that sends, also the From address.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("correo@localhost")>
        Public ReadOnly Property SmtpUsuario() As String
            Get
                Return CType(Me("SmtpUsuario"), String)
            End Get
        End Property

        ''' <summary>Its password.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public ReadOnly Property SmtpClave() As String
            Get
                Return CType(Me("SmtpClave"), String)
            End Get
        End Property

        ''' <summary>The address of the mail-credits web service (here the stand-in in stubs/ServicioCreditos).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8733/Service1.svc/basic")>
        Public ReadOnly Property ServicioCreditos() As String
            Get
                Return CType(Me("ServicioCreditos"), String)
            End Get
        End Property

        ''' <summary>The mailbox that support requests and testimonials go to.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("asistencia@localhost")>
        Public ReadOnly Property CorreoAsistencia() As String
            Get
                Return CType(Me("CorreoAsistencia"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.ServicioCorreos.My.MySettings
            Get
                Return Global.ServicioCorreos.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
