Imports ComponentFactory.Krypton.Toolkit

Partial Public Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents RootMenuItems As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents ItemFour As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem

    ''' <summary>
    ''' Runs on Load, not on activation. Any exception jumps to the message box, so the steps after
    ''' the failing one are skipped and those controls keep their designer state.
    ''' </summary>
    Private Sub OnFormActivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Registers this form as the open instance. OnFormClosed clears these same three
            ' values, so the two handlers must stay in step.
            myFormLibrary.myDefaultForm = Me
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me

            Me.Icon = Resources2.GetIcon()

            '-------------------------
            '便利機能　見えないけど色だけ変更
            '-------------------------
            If SettingsAccess.GetSettings().FA_Q1 = True Then
                ' When FA_Q1 is set, the stored FormAppearance is ignored. The theme is fixed to a
                ' blue palette chosen by Word version and cannot be changed from the dropdown.
                GetRadioButton10.Checked = True
                GetDropButton7.Enabled = False
                ' One particular Word version gets the Office 2010 palette; every other version
                ' falls back to Office 2007.
                If StartUpModule.myWordVersion = ResourceDecoder.DecryptString(708579678) Then
                    GetDropButton7.Text = ResourceDecoder.DecryptString(708587330)
                    GetManager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
                Else
                    GetDropButton7.Text = ResourceDecoder.DecryptString(708587312)
                    GetManager.GlobalPaletteMode = PaletteModeManager.Office2007Blue
                End If
            Else
                ' Only in this branch do the saved theme text and palette apply.
                GetRadioButton9.Checked = True
                GetDropButton7.Enabled = True
                GetDropButton7.Text = SettingsAccess.GetSettings.FormAppearanceText
                GetManager.GlobalPaletteMode = SettingsAccess.GetSettings.FormAppearance
            End If

            ' Every setting checks exactly one button of its pair, so each group always starts
            ' with a defined choice.
            If SettingsAccess.GetSettings().FB_Q1 = True Then
                GetRadioButton2.Checked = True
            Else
                GetRadioButton1.Checked = True
            End If

            If SettingsAccess.GetSettings().FB_Q2 = True Then
                GetRadioButton4.Checked = True
            Else
                GetRadioButton3.Checked = True
            End If

            GetDropButton1.Text = SettingsAccess.GetSettings.NumericFormat_FB
            GetDropButton2.Text = SettingsAccess.GetSettings.DecimalSetting_FB
            GetTextBox6.Text = SettingsAccess.GetSettings.NumericString_FB

            ' Compare only after the stored text is loaded. The one format value checked here
            ' hides the decimal dropdown and its label and lets the user type a custom number
            ' string. Any other format shows the dropdown and locks the text box.
            If GetDropButton1.Text = ResourceDecoder.DecryptString(708589730) Then
                GetDropButton2.Visible = False
                GetLabel2.Visible = False
                GetTextBox6.Enabled = True
            Else
                GetDropButton2.Visible = True
                GetLabel2.Visible = True
                GetTextBox6.Enabled = False
            End If

            ' Reads the radio state set just above, so it must stay after the FB_Q2 step. A
            ' checked RadioButton4 disables both dropdowns but leaves their visibility as set
            ' above.
            If GetRadioButton4.Checked = True Then
                GetDropButton1.Enabled = False
                GetDropButton2.Enabled = False
            Else
                GetDropButton1.Enabled = True
                GetDropButton2.Enabled = True
            End If

            If SettingsAccess.GetSettings.NF_Q1 = True Then
                GetRadioButton6.Checked = True
            Else
                GetRadioButton5.Checked = True
            End If

            GetDropButton3.Text = SettingsAccess.GetSettings().NumericFormat_NF
            GetDropButton4.Text = SettingsAccess.GetSettings.DecimalSetting_NF
            GetTextBox5.Text = SettingsAccess.GetSettings.NumericString_NF

            If GetDropButton3.Text = ResourceDecoder.DecryptString(708589730) Then
                GetDropButton4.Visible = False
                GetLabel4.Visible = False
                GetTextBox5.Enabled = True
            Else
                GetDropButton4.Visible = True
                GetLabel4.Visible = True
                GetTextBox5.Enabled = False
            End If

            ' Same rule as the FB block: NF_Q1 true disables the NF dropdowns.
            If GetRadioButton6.Checked = True Then
                GetDropButton3.Enabled = False
                GetDropButton4.Enabled = False
            Else
                GetDropButton3.Enabled = True
                GetDropButton4.Enabled = True
            End If

            If SettingsAccess.GetSettings.TL_Q1 = True Then
                GetRadioButton8.Checked = True
            Else
                GetRadioButton7.Checked = True
            End If

            GetDropButton5.Text = SettingsAccess.GetSettings().NumericFormat_TL
            GetDropButton6.Text = SettingsAccess.GetSettings.DecimalSetting_TL
            GetTextBox4.Text = SettingsAccess.GetSettings.NumericString_TL

            If GetDropButton5.Text = ResourceDecoder.DecryptString(708589730) Then
                GetDropButton6.Visible = False
                GetLabel6.Visible = False
                GetTextBox4.Enabled = True
            Else
                GetDropButton6.Visible = True
                GetLabel6.Visible = True
                GetTextBox4.Enabled = False
            End If

            ' Same rule again for TL: TL_Q1 true disables both TL dropdowns.
            If GetRadioButton8.Checked = True Then
                GetDropButton5.Enabled = False
                GetDropButton6.Enabled = False
            Else
                GetDropButton5.Enabled = True
                GetDropButton6.Enabled = True
            End If

            '-------------------
            ' HELP
            '-------------------
            HelpSource.HelpNamespace = StartUpModule.sProgramDir + ResourceDecoder.DecryptString(708584047) + StartUpModule.myHelpFile

            ' F1 on the form opens this single topic in the help file set above.
            HelpSource.SetHelpNavigator(Me, HelpNavigator.Topic)
            HelpSource.SetHelpKeyword(Me, ResourceDecoder.DecryptString(708579659))

            '-------------------
            ' Form location
            '-------------------
            Me.DesktopLocation = New Drawing.Point(270, 100)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try

    End Sub


    ''' <summary>
    ''' Without this reset, the shared references would keep pointing at a closed form, and the
    ''' reuse flag would stay on.
    ''' </summary>
    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            myFormLibrary.myDefaultForm = Nothing
            MenuAction.FRTFormOpened = False
            myFormLibrary.FRTActiveForm = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

End Class
