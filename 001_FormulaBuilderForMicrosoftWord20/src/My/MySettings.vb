Namespace My

    ''' <summary>
    ''' My.Settings of this part: the settings class of the whole program is part 003's MySettings.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Formula_Builder_for_Microsoft_Word_2007.MySettings
            Get
                Return Global.Formula_Builder_for_Microsoft_Word_2007.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
