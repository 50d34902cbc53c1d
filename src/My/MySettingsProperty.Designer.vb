Option Strict On
Option Explicit On


Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.SelteVel_ERP_Manager.Settings
            Get
                Return Global.SelteVel_ERP_Manager.Settings.Default
            End Get
        End Property
    End Module
End Namespace
