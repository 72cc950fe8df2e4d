' When the form loads, it registers itself in shared state and copies stored settings into its
' controls. That shared state is myFormLibrary.myDefaultForm, FRTActiveForm and
' MenuAction.FRTFormOpened. The settings fill four groups: appearance, FB, NF and TL. In each
' numeric group, a radio choice plus a comparison of the format dropdown text decide which
' controls are visible or enabled. Closing the form clears the same three shared values. Both
' handlers show any exception in a critical message box instead of letting it propagate.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents RootMenuItems As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents ItemFour As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' These shared values are set before any control setup, so other code sees the form as
            ' open even if a later step throws; the Catch below does not reset them.
            myFormLibrary.myDefaultForm = Me
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me

            Me.Icon = Resources2.GetIcon()

            '-------------------------
            '便利機能　見えないけど色だけ変更
            '-------------------------
            If SettingsAccess.GetSettings().FA_Q1 = True Then
                ' With FA_Q1 true, the stored FormAppearance is ignored and the appearance
                ' dropdown is locked. Text and palette come only from comparing myWordVersion,
                ' giving Office2010Blue on a match and Office2007Blue otherwise.
                FA_Radio_T.Checked = True
                FADropDown.Enabled = False
                If StartUpModule.myWordVersion = ResourceDecoder.DecryptString(708579678) Then
                    FADropDown.Text = ResourceDecoder.DecryptString(708587330)
                    KryptonManager1.GlobalPaletteMode = PaletteModeManager.Office2010Blue
                Else
                    FADropDown.Text = ResourceDecoder.DecryptString(708587312)
                    KryptonManager1.GlobalPaletteMode = PaletteModeManager.Office2007Blue
                End If
            Else
                ' Otherwise the stored text and palette mode are applied as saved, and the
                ' dropdown stays editable.
                FA_Radio_F.Checked = True
                FADropDown.Enabled = True
                FADropDown.Text = SettingsAccess.GetSettings.FormAppearanceText
                KryptonManager1.GlobalPaletteMode = SettingsAccess.GetSettings.FormAppearance
            End If

            ' Each boolean setting checks exactly one radio of its pair, and the other is never
            ' touched here.
            If SettingsAccess.GetSettings().FB_Q1 = True Then
                FB_CA_Radio_T.Checked = True
            Else
                FB_CA_Radio_F.Checked = True
            End If

            If SettingsAccess.GetSettings().FB_Q2 = True Then
                FB_Radio_T.Checked = True
            Else
                FB_Radio_F.Checked = True
            End If

            ' The text comparison below reads back this assigned Text, so these assignments must
            ' come first.
            FB_NFDropDown.Text = SettingsAccess.GetSettings.NumericFormat_FB
            FB_DFDropDown.Text = SettingsAccess.GetSettings.DecimalSetting_FB
            FB_TextBox.Text = SettingsAccess.GetSettings.NumericString_FB

            ' A match hides the decimal dropdown and its label and unlocks the free text box. Any
            ' other text, including an empty stored value, shows the decimal choice and locks the
            ' text box.
            If FB_NFDropDown.Text = ResourceDecoder.DecryptString(708589730) Then
                FB_DFDropDown.Visible = False
                FB_DF_Label.Visible = False
                FB_TextBox.Enabled = True
            Else
                FB_DFDropDown.Visible = True
                FB_DF_Label.Visible = True
                FB_TextBox.Enabled = False
            End If

            ' Reads the radio state set just above, so it must stay after the FB_Q2 step. A
            ' checked FB_Radio_T disables both dropdowns but leaves their visibility as set
            ' above.
            If FB_Radio_T.Checked = True Then
                FB_NFDropDown.Enabled = False
                FB_DFDropDown.Enabled = False
            Else
                FB_NFDropDown.Enabled = True
                FB_DFDropDown.Enabled = True
            End If

            ' The NF group repeats the FB steps in the same order with its own settings, so its
            ' enable step also depends on the radio set here.
            If SettingsAccess.GetSettings.NF_Q1 = True Then
                NF_Radio_T.Checked = True
            Else
                NF_Radio_F.Checked = True
            End If

            NF_NFDropDown.Text = SettingsAccess.GetSettings().NumericFormat_NF
            NF_DFDropDown.Text = SettingsAccess.GetSettings.DecimalSetting_NF
            NF_TextBox.Text = SettingsAccess.GetSettings.NumericString_NF

            If NF_NFDropDown.Text = ResourceDecoder.DecryptString(708589730) Then
                NF_DFDropDown.Visible = False
                NF_DF_Label.Visible = False
                NF_TextBox.Enabled = True
            Else
                NF_DFDropDown.Visible = True
                NF_DF_Label.Visible = True
                NF_TextBox.Enabled = False
            End If

            ' Only Enabled changes here, so a dropdown hidden above stays hidden whichever radio
            ' is checked.
            If NF_Radio_T.Checked = True Then
                NF_NFDropDown.Enabled = False
                NF_DFDropDown.Enabled = False
            Else
                NF_NFDropDown.Enabled = True
                NF_DFDropDown.Enabled = True
            End If

            ' The TL group follows the same pattern and order as FB and NF.
            If SettingsAccess.GetSettings.TL_Q1 = True Then
                TL_Radio_T.Checked = True
            Else
                TL_Radio_F.Checked = True
            End If

            TL_NFDropDown.Text = SettingsAccess.GetSettings().NumericFormat_TL
            TL_DFDropDown.Text = SettingsAccess.GetSettings.DecimalSetting_TL
            TL_TextBox.Text = SettingsAccess.GetSettings.NumericString_TL

            If TL_NFDropDown.Text = ResourceDecoder.DecryptString(708589730) Then
                TL_DFDropDown.Visible = False
                TL_DF_Label.Visible = False
                TL_TextBox.Enabled = True
            Else
                TL_DFDropDown.Visible = True
                TL_DF_Label.Visible = True
                TL_TextBox.Enabled = False
            End If

            If TL_Radio_T.Checked = True Then
                TL_NFDropDown.Enabled = False
                TL_DFDropDown.Enabled = False
            Else
                TL_NFDropDown.Enabled = True
                TL_DFDropDown.Enabled = True
            End If

            '-------------------
            ' HELP
            '-------------------
            HelpSource.HelpNamespace = StartUpModule.sProgramDir + ResourceDecoder.DecryptString(708584047) + StartUpModule.myHelpFile

            ' The help file path is built by plain concatenation, so sProgramDir and myHelpFile
            ' must already be set when the form loads.
            HelpSource.SetHelpNavigator(Me, HelpNavigator.Topic)
            HelpSource.SetHelpKeyword(Me, ResourceDecoder.DecryptString(708579659))

            '-------------------
            ' Form location
            '-------------------
            Me.DesktopLocation = New Drawing.Point(270, 100)

        Catch ex As Exception
            ' An exception skips every remaining step, so later controls keep their designer
            ' values, but the form still opens after the message box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try

    End Sub


    ''' <summary>
    ''' This reverses the three load-time assignments; after it runs, FRTFormOpened is False and
    ''' both form references are Nothing.
    ''' </summary>
    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            myFormLibrary.myDefaultForm = Nothing
            MenuAction.FRTFormOpened = False
            myFormLibrary.FRTActiveForm = Nothing
        Catch ex As Exception
            ' Failures here are only reported, so a thrown exception can leave some of the three
            ' values uncleared.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

End Class
