' Drives the option controls on the settings form. In each of the FB, NF and TL number sections, a
' T radio button locks the section to fixed default values, and an F radio button unlocks it and
' reloads what is stored. The FA pair does the same for the window palette. Every handler works on
' the one object returned by SettingsAccess.GetSettings, and most of them call Save at once, so a
' click is persisted immediately. The section text boxes also save on each TextChanged, so
' assigning their Text from code causes an extra write and Save. Each handler catches every
' exception and shows it in a critical message box instead of rethrowing it.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.VisualBasic

Partial Public Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Back Color "

    ''' <summary>
    ''' Each of these four handlers copies one menu item's caption into FADropDown and reapplies
    ''' the appearance. The pairing is not sequential: First uses KryptonContextMenuItem17, Second
    ''' KryptonContextMenuItem20, Third KryptonContextMenuItem21 and Fourth KryptonContextMenuItem22.
    ''' </summary>
    Private Sub CopyFirstFormatText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem17.Click
        Try
            Me.FADropDown.Text = Me.KryptonContextMenuItem17.Text
            ApplyFormAppearance()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    Private Sub CopySecondFormatText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem20.Click
        Try
            Me.FADropDown.Text = Me.KryptonContextMenuItem20.Text
            ApplyFormAppearance()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    Private Sub CopyThirdFormatText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem21.Click
        Try
            Me.FADropDown.Text = Me.KryptonContextMenuItem21.Text
            ApplyFormAppearance()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    Private Sub CopyFourthFormatText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem22.Click
        Try
            Me.FADropDown.Text = Me.KryptonContextMenuItem22.Text
            ApplyFormAppearance()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Help Buttons and TextBox backcolor "

    ''' <summary>
    ''' Only FB_Q1 in memory is changed. No Save follows here, so the flag is persisted only when a
    ''' later handler saves the shared settings object.
    ''' </summary>
    Private Sub EnableFbQuestionOne(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_CA_Radio_T.Click
        Try
            SettingsAccess.GetSettings().FB_Q1 = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag is likewise left unsaved until another handler calls Save on the shared
    ''' settings.
    ''' </summary>
    Private Sub DisableFbQuestionOne(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_CA_Radio_F.Click
        Try
            SettingsAccess.GetSettings().FB_Q1 = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Number Match Box With RadioButton Setting "

    ''' <summary>
    ''' Each control's Text is set from a cn resource first, and the setting is then read back from
    ''' that control, so the stored value is exactly what the control holds. The controls are
    ''' disabled afterwards so they cannot be edited while FB_Q2 is True.
    ''' </summary>
    Private Sub ApplyFbDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_Radio_T.Click
        Try
            Me.FB_NFDropDown.Text = cn.Base_Settings_Label_DecimalNumberFormat
            SettingsAccess.GetSettings().NumericFormat_FB = Me.FB_NFDropDown.Text
            Me.FB_NFDropDown.Enabled = False
            Me.FB_DFDropDown.Text = cn.Base_Settings_HeadingTabLabel_Period
            SettingsAccess.GetSettings().DecimalSetting_FB = Me.FB_DFDropDown.Text
            Me.FB_DFDropDown.Enabled = False
            ' If the text actually changes, this assignment fires SaveFbNumericString. That
            ' handler stores and saves NumericString_FB once before the next line stores it again.
            Me.FB_TextBox.Text = cn.Base_Settings_Label_NumericString
            SettingsAccess.GetSettings().NumericString_FB = Me.FB_TextBox.Text
            Me.FB_TextBox.Enabled = False
            ' Visibility is reset here because an earlier F click may have hidden the dropdown and
            ' label when the stored format was SetString.
            Me.FB_DFDropDown.Visible = True
            Me.FB_DF_Label.Visible = True
            Me.FB_TextBox.Enabled = False
            ' The flag goes into the same Save call as the three values written above, so a
            ' failure before this point leaves the flag unsaved.
            SettingsAccess.GetSettings().FB_Q2 = True
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' The controls are reloaded from the shared settings. ApplyFbDefaults overwrote
    ''' NumericFormat_FB, DecimalSetting_FB and NumericString_FB, so an F click straight after a T
    ''' click shows the default values rather than earlier custom ones.
    ''' </summary>
    Private Sub RestoreFbSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_Radio_F.Click
        Try
            Me.FB_NFDropDown.Text = SettingsAccess.GetSettings().NumericFormat_FB
            Me.FB_NFDropDown.Enabled = True
            Me.FB_DFDropDown.Text = SettingsAccess.GetSettings().DecimalSetting_FB
            Me.FB_DFDropDown.Enabled = True
            ' When the text differs, this assignment also triggers SaveFbNumericString, which
            ' writes the same value back and saves.
            Me.FB_TextBox.Text = SettingsAccess.GetSettings().NumericString_FB
            ' With the SetString format, the text box supplies the format itself: the decimal
            ' dropdown and label are hidden and the box becomes editable. Any other text,
            ' including a stored value not exactly equal to the resource string, shows the
            ' dropdown and locks the box.
            If FB_NFDropDown.Text = cn.Base_Settings_Label_SetString Then
                Me.FB_DFDropDown.Visible = False
                Me.FB_DF_Label.Visible = False
                Me.FB_TextBox.Enabled = True
            Else
                Me.FB_DFDropDown.Visible = True
                Me.FB_DF_Label.Visible = True
                Me.FB_TextBox.Enabled = False
            End If
            SettingsAccess.GetSettings().FB_Q2 = False
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " FB NumericFormat_FB_TextBox "

    ''' <summary>
    ''' Fires for typing as well as for programmatic Text assignments, so Save is called once per
    ''' change. Clearing the box stores an empty string.
    ''' </summary>
    Private Sub SaveFbNumericString(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_TextBox.TextChanged
        Try
            SettingsAccess.GetSettings().NumericString_FB = Me.FB_TextBox.Text
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Number Appearance with RadioButton Setting "

    ''' <summary>
    ''' This follows the same pattern as the FB defaults, but for the NF fields, the
    ''' NF_NFDropDown and NF_DFDropDown controls, NF_TextBox and the NF_Q1 flag.
    ''' </summary>
    Private Sub ApplyNfDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NF_Radio_T.Click
        Try
            Me.NF_NFDropDown.Text = cn.Base_Settings_Label_DecimalNumberFormat
            SettingsAccess.GetSettings().NumericFormat_NF = Me.NF_NFDropDown.Text
            Me.NF_NFDropDown.Enabled = False
            Me.NF_DFDropDown.Text = cn.Base_Settings_HeadingTabLabel_Period
            SettingsAccess.GetSettings().DecimalSetting_NF = Me.NF_DFDropDown.Text
            Me.NF_DFDropDown.Enabled = False
            ' As in the FB section, this assignment triggers SaveNfNumericString before the
            ' explicit store on the next line.
            Me.NF_TextBox.Text = cn.Base_Settings_Label_NumericString
            SettingsAccess.GetSettings().NumericString_NF = Me.NF_TextBox.Text
            Me.NF_TextBox.Enabled = False
            Me.NF_DFDropDown.Visible = True
            Me.NF_DF_Label.Visible = True
            Me.NF_TextBox.Enabled = False
            SettingsAccess.GetSettings().NF_Q1 = True
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors the FB restore. SetString hides NF_DFDropDown and NF_DF_Label and enables
    ''' NF_TextBox.
    ''' </summary>
    Private Sub RestoreNfSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NF_Radio_F.Click
        Try
            ' These values come from the shared settings, so after ApplyNfDefaults they are the
            ' defaults that handler stored.
            Me.NF_NFDropDown.Text = SettingsAccess.GetSettings().NumericFormat_NF
            Me.NF_NFDropDown.Enabled = True
            Me.NF_DFDropDown.Text = SettingsAccess.GetSettings().DecimalSetting_NF
            Me.NF_DFDropDown.Enabled = True
            ' Assigning the text here triggers SaveNfNumericString when it differs, writing the
            ' same value back and saving.
            Me.NF_TextBox.Text = SettingsAccess.GetSettings().NumericString_NF
            If Me.NF_NFDropDown.Text = cn.Base_Settings_Label_SetString Then
                Me.NF_DFDropDown.Visible = False
                Me.NF_DF_Label.Visible = False
                Me.NF_TextBox.Enabled = True
            Else
                Me.NF_DFDropDown.Visible = True
                Me.NF_DF_Label.Visible = True
                Me.NF_TextBox.Enabled = False
            End If
            SettingsAccess.GetSettings().NF_Q1 = False
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Number Format TextBox "

    ''' <summary>
    ''' Also runs during the programmatic assignments in ApplyNfDefaults and RestoreNfSettings, each
    ''' adding its own Save.
    ''' </summary>
    Private Sub SaveNfNumericString(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NF_TextBox.TextChanged
        Try
            SettingsAccess.GetSettings().NumericString_NF = Me.NF_TextBox.Text
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Total Rows RadioButtons "

    ''' <summary>
    ''' The same locking sequence as ApplyFbDefaults, applied to the TL controls and ending with
    ''' TL_Q1 set and a single Save.
    ''' </summary>
    Private Sub ApplyTlDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TL_Radio_T.Click
        Try
            Me.TL_NFDropDown.Text = cn.Base_Settings_Label_DecimalNumberFormat
            SettingsAccess.GetSettings().NumericFormat_TL = Me.TL_NFDropDown.Text
            Me.TL_NFDropDown.Enabled = False
            Me.TL_DFDropDown.Text = cn.Base_Settings_HeadingTabLabel_Period
            SettingsAccess.GetSettings().DecimalSetting_TL = Me.TL_DFDropDown.Text
            Me.TL_DFDropDown.Enabled = False
            ' Triggers SaveTlNumericString when the text changes, so NumericString_TL is stored
            ' and saved once before the explicit store below.
            Me.TL_TextBox.Text = cn.Base_Settings_Label_NumericString
            SettingsAccess.GetSettings().NumericString_TL = Me.TL_TextBox.Text
            Me.TL_TextBox.Enabled = False
            Me.TL_DFDropDown.Visible = True
            Me.TL_DF_Label.Visible = True
            Me.TL_TextBox.Enabled = False
            SettingsAccess.GetSettings().TL_Q1 = True
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' The SetString check on TL_NFDropDown decides whether TL_TextBox is editable.
    ''' </summary>
    Private Sub RestoreTlSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TL_Radio_F.Click
        Try
            Me.TL_NFDropDown.Text = SettingsAccess.GetSettings().NumericFormat_TL
            Me.TL_NFDropDown.Enabled = True
            Me.TL_DFDropDown.Text = SettingsAccess.GetSettings().DecimalSetting_TL
            Me.TL_DFDropDown.Enabled = True
            ' This load from settings also fires SaveTlNumericString if the text differs.
            Me.TL_TextBox.Text = SettingsAccess.GetSettings().NumericString_TL
            If Me.TL_NFDropDown.Text = cn.Base_Settings_Label_SetString Then
                Me.TL_DFDropDown.Visible = False
                Me.TL_DF_Label.Visible = False
                Me.TL_TextBox.Enabled = True
            Else
                Me.TL_DFDropDown.Visible = True
                Me.TL_DF_Label.Visible = True
                Me.TL_TextBox.Enabled = False
            End If
            SettingsAccess.GetSettings().TL_Q1 = False
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Total Rows Numeric String "

    ''' <summary>
    ''' Saves on each change to TL_TextBox, including changes made by the two TL radio handlers.
    ''' </summary>
    Private Sub SaveTlNumericString(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TL_TextBox.TextChanged
        Try
            SettingsAccess.GetSettings().NumericString_TL = Me.TL_TextBox.Text
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Define Form Appearance "

    ''' <summary>
    ''' The palette number depends on the Word version. When myWordVersion equals "Navy",
    ''' FormAppearance becomes 5, otherwise 2, and FADropDown shows the matching caption. The number
    ''' is saved before it is handed to GlobalPaletteMode, so the form repaints with exactly the
    ''' stored value.
    ''' </summary>
    Private Sub ApplyFormAppearance(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FA_Radio_T.Click
        Try
            If StartUpModule.myWordVersion = "Navy" Then
                SettingsAccess.GetSettings().FormAppearance = 5
                Me.FADropDown.Text = cn.Base_Settings_Label_DefaultThemeLicenseMode
            Else
                SettingsAccess.GetSettings().FormAppearance = 2
                Me.FADropDown.Text = cn.Base_Settings_Label_ProfessionalSystemThemeLicenseMode
            End If
            ' The caption is stored next to the number, so the settings keep both the value and
            ' the text that was shown for it.
            SettingsAccess.GetSettings().FormAppearanceText = Me.FADropDown.Text
            Me.FADropDown.Enabled = False
            SettingsAccess.GetSettings().FA_Q1 = True
            SettingsAccess.GetSettings().Save()
            ' The stored integer is assigned directly as the palette mode of KryptonManager1.
            Me.KryptonManager1.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Only unlocks FADropDown and clears FA_Q1. FormAppearance itself is not changed, so the
    ''' palette reapplied here is whatever was stored last, for example 5 or 2 from the T button.
    ''' </summary>
    Private Sub ResetFormAppearance(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FA_Radio_F.Click
        Try
            Me.FADropDown.Enabled = True
            SettingsAccess.GetSettings().FA_Q1 = False
            SettingsAccess.GetSettings().Save()
            Me.KryptonManager1.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Help Me "

    Private Sub ShowHelpTopic(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        Try
            ' Opens the help file from the program directory at the table-of-contents topic named
            ' by the cn resource.
            Help.ShowHelp(Me, StartUpModule.sProgramDir + "" + StartUpModule.myHelpFile, HelpNavigator.Topic, cn.Base_HelpTopicTitle_Help_Table_of_Contents)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

End Class
