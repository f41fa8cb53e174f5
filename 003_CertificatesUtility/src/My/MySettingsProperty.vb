Option Strict On
Option Explicit On


Namespace My

    'My.Settings: the settings of MySettings.settings (the project has none of its own yet).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.CertificatesUtility.My.MySettings
            Get
                Return Global.CertificatesUtility.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
