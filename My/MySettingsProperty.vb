' Exposes the settings object as My.Settings; the hidden module name lets callers write
' My.Settings without naming this module.
Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                ' Each access delegates to MySettings.Default; this property creates no instance
                ' itself.
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
