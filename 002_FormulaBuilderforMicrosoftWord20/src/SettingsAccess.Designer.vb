Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Module SettingsAccess
    
    Friend Function GetSettings() As Formula_Builder_for_Microsoft_Word_2007.MySettings
        Return Formula_Builder_for_Microsoft_Word_2007.MySettings.Default
    End Function
End Module
