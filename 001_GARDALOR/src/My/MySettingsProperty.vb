Namespace My

    ''' <summary>
    ''' HideModuleName lets code reach these settings as My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        ''' <summary>
        ''' Ruft den Einstellungen-Objekt auf Anwendungsebene ab.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.GARDALOR.My.MySettings
            Get
                ' Every caller gets this one shared default instance.
                Return Global.GARDALOR.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
