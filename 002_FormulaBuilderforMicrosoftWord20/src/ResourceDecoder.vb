''' <summary>
''' Part 002 hides its strings behind ResourceDecoder.DecryptString(id) and cn. Both are here only
''' so that the files compile: they decode nothing and hand back no hidden text, only the id (in
''' brackets, so that Val reads it as no number, as the forms read their decimal items) or the
''' member's name.
''' </summary>
Friend Module ResourceDecoder
    Friend Function DecryptString(ByVal id As Integer) As String
        Return "[" & id & "]"
    End Function

    ' The title the neighbouring handlers give their error boxes.
    Friend ReadOnly myErrMsgBoxTitle As String = DecryptString(708588028)
End Module

Friend Module cn
    Friend ReadOnly Base_HelpTopicTitle_Help_Table_of_Contents As String = NameOf(Base_HelpTopicTitle_Help_Table_of_Contents)
    Friend ReadOnly Base_Settings_HeadingTabLabel_Period As String = NameOf(Base_Settings_HeadingTabLabel_Period)
    Friend ReadOnly Base_Settings_Label_DecimalNumberFormat As String = NameOf(Base_Settings_Label_DecimalNumberFormat)
    Friend ReadOnly Base_Settings_Label_DefaultThemeLicenseMode As String = NameOf(Base_Settings_Label_DefaultThemeLicenseMode)
    Friend ReadOnly Base_Settings_Label_NumericString As String = NameOf(Base_Settings_Label_NumericString)
    Friend ReadOnly Base_Settings_Label_ProfessionalSystemThemeLicenseMode As String = NameOf(Base_Settings_Label_ProfessionalSystemThemeLicenseMode)
    Friend ReadOnly Base_Settings_Label_SetString As String = NameOf(Base_Settings_Label_SetString)
End Module
