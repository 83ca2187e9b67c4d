'------------------------------------------------------------------------------
' The settings of PrincipalMantenimiento (My Project/Settings.settings): whether the menu scales
' its fonts too when the user resizes it. An application setting; a program's config file may set
' it in its applicationSettings section "PrincipalMantenimiento.My.MySettings".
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

        ''' <summary>Whether a resize by the user scales the fonts as well as the controls.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public ReadOnly Property NuevoTamanioConBarraEstado() As Boolean
            Get
                Return CType(Me("NuevoTamanioConBarraEstado"), Boolean)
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
        Friend ReadOnly Property Settings() As Global.PrincipalMantenimiento.My.MySettings
            Get
                Return Global.PrincipalMantenimiento.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
