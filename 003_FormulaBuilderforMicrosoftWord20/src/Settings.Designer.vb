Option Strict On
Option Explicit On


<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region

    Public Shared ReadOnly Property [Default]() As MySettings
        Get

#If _MyType = "WindowsForms" Then
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property DecimalSetting() As String
        Get
            Return CType(Me("DecimalSetting"), String)
        End Get
        Set(ByVal value As String)
            Me("DecimalSetting") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("#,##0;(#,##0)"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericString() As String
        Get
            Return CType(Me("NumericString"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericString") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Standard"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericFormat1() As String
        Get
            Return CType(Me("NumericFormat1"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericFormat1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("#,##0;(#,##0)"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericStringTL() As String
        Get
            Return CType(Me("NumericStringTL"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericStringTL") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property DecimalSettingTL() As String
        Get
            Return CType(Me("DecimalSettingTL"), String)
        End Get
        Set(ByVal value As String)
            Me("DecimalSettingTL") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Standard"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericFormatTL() As String
        Get
            Return CType(Me("NumericFormatTL"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericFormatTL") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property ExpireNoticeForm() As Boolean
        Get
            Return CType(Me("ExpireNoticeForm"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ExpireNoticeForm") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property TrialExpireNoticeForm() As Boolean
        Get
            Return CType(Me("TrialExpireNoticeForm"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("TrialExpireNoticeForm") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("#,##0;(#,##0)"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericStringNF() As String
        Get
            Return CType(Me("NumericStringNF"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericStringNF") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property DecimalSettingNF() As String
        Get
            Return CType(Me("DecimalSettingNF"), String)
        End Get
        Set(ByVal value As String)
            Me("DecimalSettingNF") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Standard"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericFormatNF() As String
        Get
            Return CType(Me("NumericFormatNF"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericFormatNF") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Standard"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericFormat_FB() As String
        Get
            Return CType(Me("NumericFormat_FB"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericFormat_FB") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property DecimalSetting_FB() As String
        Get
            Return CType(Me("DecimalSetting_FB"), String)
        End Get
        Set(ByVal value As String)
            Me("DecimalSetting_FB") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("#,##0;(#,##0)"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericString_FB() As String
        Get
            Return CType(Me("NumericString_FB"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericString_FB") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Standard"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericFormat_NF() As String
        Get
            Return CType(Me("NumericFormat_NF"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericFormat_NF") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property DecimalSetting_NF() As String
        Get
            Return CType(Me("DecimalSetting_NF"), String)
        End Get
        Set(ByVal value As String)
            Me("DecimalSetting_NF") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("#,##0;(#,##0)"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericString_NF() As String
        Get
            Return CType(Me("NumericString_NF"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericString_NF") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Standard"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericFormat_TL() As String
        Get
            Return CType(Me("NumericFormat_TL"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericFormat_TL") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property DecimalSetting_TL() As String
        Get
            Return CType(Me("DecimalSetting_TL"), String)
        End Get
        Set(ByVal value As String)
            Me("DecimalSetting_TL") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("#,##0;(#,##0)"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NumericString_TL() As String
        Get
            Return CType(Me("NumericString_TL"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericString_TL") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Office 2007 - Blue"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property FormAppearance() As Global.ComponentFactory.Krypton.Toolkit.PaletteModeManager
        Get
            Return CType(Me("FormAppearance"), Global.ComponentFactory.Krypton.Toolkit.PaletteModeManager)
        End Get
        Set(ByVal value As Global.ComponentFactory.Krypton.Toolkit.PaletteModeManager)
            Me("FormAppearance") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property FB_Q1() As Boolean
        Get
            Return CType(Me("FB_Q1"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("FB_Q1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property FB_Q2() As Boolean
        Get
            Return CType(Me("FB_Q2"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("FB_Q2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property FB_Q3() As Boolean
        Get
            Return CType(Me("FB_Q3"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("FB_Q3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property NF_Q1() As Boolean
        Get
            Return CType(Me("NF_Q1"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("NF_Q1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property TL_Q1() As Boolean
        Get
            Return CType(Me("TL_Q1"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("TL_Q1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property FA_Q1() As Boolean
        Get
            Return CType(Me("FA_Q1"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("FA_Q1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Office 2007 - Blue"), _
     Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)> _
    Public Property FormAppearanceText() As String
        Get
            Return CType(Me("FormAppearanceText"), String)
        End Get
        Set(ByVal value As String)
            Me("FormAppearanceText") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Standard")> _
    Public Property NumericFormat_Menu() As String
        Get
            Return CType(Me("NumericFormat_Menu"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericFormat_Menu") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property DecimalSetting_Menu() As String
        Get
            Return CType(Me("DecimalSetting_Menu"), String)
        End Get
        Set(ByVal value As String)
            Me("DecimalSetting_Menu") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("#,##0;(#,##0)")> _
    Public Property NumericString_Menu() As String
        Get
            Return CType(Me("NumericString_Menu"), String)
        End Get
        Set(ByVal value As String)
            Me("NumericString_Menu") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("SUM")> _
    Public Property MenuFunction() As String
        Get
            Return CType(Me("MenuFunction"), String)
        End Get
        Set(ByVal value As String)
            Me("MenuFunction") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property RE_Q_SV() As Boolean
        Get
            Return CType(Me("RE_Q_SV"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("RE_Q_SV") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property RE_Q_PR() As Boolean
        Get
            Return CType(Me("RE_Q_PR"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("RE_Q_PR") = value
        End Set
    End Property
End Class

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Formula_Builder_for_Microsoft_Word_2007.MySettings
            Get
                Return Global.Formula_Builder_for_Microsoft_Word_2007.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
