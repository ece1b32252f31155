Imports AlraLor
Namespace Global.App.Settings

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module SettingsProvider

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property AppSettings() As Global.AlraLor.My.MySettings
            Get
                Return Global.AlraLor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
