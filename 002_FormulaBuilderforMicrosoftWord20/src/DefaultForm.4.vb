Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.VisualBasic

Partial Public Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Back Color "

    ''' <summary>
    ''' Each of these four handlers copies one menu item's caption into GetDropButton7 and reapplies
    ''' the appearance. The pairing is not sequential: First uses ItemEleven, Second ItemTen, Third
    ''' ItemTwelve and Fourth ItemThirteen.
    ''' </summary>
    Private Sub CopyFirstFormatText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemEleven.Click
        Try
            Me.GetDropButton7.Text = Me.ItemEleven.Text
            ApplyFormAppearance()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    Private Sub CopySecondFormatText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemTen.Click
        Try
            Me.GetDropButton7.Text = Me.ItemTen.Text
            ApplyFormAppearance()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    Private Sub CopyThirdFormatText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemTwelve.Click
        Try
            Me.GetDropButton7.Text = Me.ItemTwelve.Text
            ApplyFormAppearance()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    Private Sub CopyFourthFormatText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemThirteen.Click
        Try
            Me.GetDropButton7.Text = Me.ItemThirteen.Text
            ApplyFormAppearance()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Help Buttons and TextBox backcolor "

    ''' <summary>
    ''' This sets FB_Q1 in memory only. No Save() runs here, so the flag is persisted only when a
    ''' later handler calls Save().
    ''' </summary>
    Private Sub EnableFbQuestionOne(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton2.Click
        Try
            SettingsAccess.GetSettings().FB_Q1 = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    Private Sub DisableFbQuestionOne(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton1.Click
        Try
            SettingsAccess.GetSettings().FB_Q1 = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Number Match Box With RadioButton Setting "

    ''' <summary>
    ''' This resets the FB group to its built-in defaults and locks those controls while FB_Q2 is
    ''' True. Each default goes into the control first and is then read back from it, so the saved
    ''' setting always matches the displayed text.
    ''' </summary>
    Private Sub ApplyFbDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton4.Click
        Try
            Me.GetDropButton1.Text = cn.Base_Settings_Label_DecimalNumberFormat
            SettingsAccess.GetSettings().NumericFormat_FB = Me.GetDropButton1.Text
            Me.GetDropButton1.Enabled = False
            Me.GetDropButton2.Text = cn.Base_Settings_HeadingTabLabel_Period
            SettingsAccess.GetSettings().DecimalSetting_FB = Me.GetDropButton2.Text
            Me.GetDropButton2.Enabled = False
            Me.GetTextBox6.Text = cn.Base_Settings_Label_NumericString
            SettingsAccess.GetSettings().NumericString_FB = Me.GetTextBox6.Text
            Me.GetTextBox6.Enabled = False
            ' The decimal separator picker and its label stay visible under defaults, because the
            ' default format is not the SetString format.
            Me.GetDropButton2.Visible = True
            Me.GetLabel2.Visible = True
            Me.GetTextBox6.Enabled = False
            SettingsAccess.GetSettings().FB_Q2 = True
            ' Save() comes after every field and the flag are set, so all of them are persisted
            ' together. If an earlier line throws, nothing is saved.
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' This reloads the last saved FB values and unlocks the controls.
    ''' </summary>
    Private Sub RestoreFbSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton3.Click
        Try
            Me.GetDropButton1.Text = SettingsAccess.GetSettings().NumericFormat_FB
            Me.GetDropButton1.Enabled = True
            Me.GetDropButton2.Text = SettingsAccess.GetSettings().DecimalSetting_FB
            Me.GetDropButton2.Enabled = True
            Me.GetTextBox6.Text = SettingsAccess.GetSettings().NumericString_FB
            ' This is an exact text match against SetString. When it matches, the custom numeric
            ' string replaces the separator choice, so the separator is hidden and the text box
            ' becomes editable. Any other format does the reverse.
            If GetDropButton1.Text = cn.Base_Settings_Label_SetString Then
                Me.GetDropButton2.Visible = False
                Me.GetLabel2.Visible = False
                Me.GetTextBox6.Enabled = True
            Else
                Me.GetDropButton2.Visible = True
                Me.GetLabel2.Visible = True
                Me.GetTextBox6.Enabled = False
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
    ''' This saves on every raised event, so each edit of the text box writes settings at once.
    ''' </summary>
    Private Sub SaveFbNumericString(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetTextBox6.TextChanged
        Try
            SettingsAccess.GetSettings().NumericString_FB = Me.GetTextBox6.Text
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Number Appearance with RadioButton Setting "

    ''' <summary>
    ''' This follows the same pattern as the FB defaults, but for the NF fields, the
    ''' GetDropButton3/4 controls, GetTextBox5 and the NF_Q1 flag.
    ''' </summary>
    Private Sub ApplyNfDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton6.Click
        Try
            Me.GetDropButton3.Text = cn.Base_Settings_Label_DecimalNumberFormat
            SettingsAccess.GetSettings().NumericFormat_NF = Me.GetDropButton3.Text
            Me.GetDropButton3.Enabled = False
            Me.GetDropButton4.Text = cn.Base_Settings_HeadingTabLabel_Period
            SettingsAccess.GetSettings().DecimalSetting_NF = Me.GetDropButton4.Text
            Me.GetDropButton4.Enabled = False
            Me.GetTextBox5.Text = cn.Base_Settings_Label_NumericString
            SettingsAccess.GetSettings().NumericString_NF = Me.GetTextBox5.Text
            Me.GetTextBox5.Enabled = False
            Me.GetDropButton4.Visible = True
            Me.GetLabel4.Visible = True
            Me.GetTextBox5.Enabled = False
            SettingsAccess.GetSettings().NF_Q1 = True
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors the FB restore. SetString hides GetDropButton4 and GetLabel4 and enables
    ''' GetTextBox5.
    ''' </summary>
    Private Sub RestoreNfSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton5.Click
        Try
            Me.GetDropButton3.Text = SettingsAccess.GetSettings().NumericFormat_NF
            Me.GetDropButton3.Enabled = True
            Me.GetDropButton4.Text = SettingsAccess.GetSettings().DecimalSetting_NF
            Me.GetDropButton4.Enabled = True
            Me.GetTextBox5.Text = SettingsAccess.GetSettings().NumericString_NF
            If Me.GetDropButton3.Text = cn.Base_Settings_Label_SetString Then
                Me.GetDropButton4.Visible = False
                Me.GetLabel4.Visible = False
                Me.GetTextBox5.Enabled = True
            Else
                Me.GetDropButton4.Visible = True
                Me.GetLabel4.Visible = True
                Me.GetTextBox5.Enabled = False
            End If
            SettingsAccess.GetSettings().NF_Q1 = False
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Number Format TextBox "

    Private Sub SaveNfNumericString(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetTextBox5.TextChanged
        Try
            SettingsAccess.GetSettings().NumericString_NF = Me.GetTextBox5.Text
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Total Rows RadioButtons "

    ''' <summary>
    ''' This follows the same pattern for the total-row fields. The flag here is TL_Q1.
    ''' </summary>
    Private Sub ApplyTlDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton8.Click
        Try
            Me.GetDropButton5.Text = cn.Base_Settings_Label_DecimalNumberFormat
            SettingsAccess.GetSettings().NumericFormat_TL = Me.GetDropButton5.Text
            Me.GetDropButton5.Enabled = False
            Me.GetDropButton6.Text = cn.Base_Settings_HeadingTabLabel_Period
            SettingsAccess.GetSettings().DecimalSetting_TL = Me.GetDropButton6.Text
            Me.GetDropButton6.Enabled = False
            Me.GetTextBox4.Text = cn.Base_Settings_Label_NumericString
            SettingsAccess.GetSettings().NumericString_TL = Me.GetTextBox4.Text
            Me.GetTextBox4.Enabled = False
            Me.GetDropButton6.Visible = True
            Me.GetLabel6.Visible = True
            Me.GetTextBox4.Enabled = False
            SettingsAccess.GetSettings().TL_Q1 = True
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' The SetString check on GetDropButton5 decides whether TL_NumericString_textBox is editable.
    ''' </summary>
    Private Sub RestoreTlSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton7.Click
        Try
            Me.GetDropButton5.Text = SettingsAccess.GetSettings().NumericFormat_TL
            Me.GetDropButton5.Enabled = True
            Me.GetDropButton6.Text = SettingsAccess.GetSettings().DecimalSetting_TL
            Me.GetDropButton6.Enabled = True
            Me.GetTextBox4.Text = SettingsAccess.GetSettings().NumericString_TL
            If Me.GetDropButton5.Text = cn.Base_Settings_Label_SetString Then
                Me.GetDropButton6.Visible = False
                Me.GetLabel6.Visible = False
                Me.GetTextBox4.Enabled = True
            Else
                Me.GetDropButton6.Visible = True
                Me.GetLabel6.Visible = True
                Me.GetTextBox4.Enabled = False
            End If
            SettingsAccess.GetSettings().TL_Q1 = False
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Total Rows Numeric String "

    Private Sub SaveTlNumericString(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetTextBox4.TextChanged
        Try
            SettingsAccess.GetSettings().NumericString_TL = Me.GetTextBox4.Text
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Define Form Appearance "

    ''' <summary>
    ''' The palette value depends only on LicenseModule.WordVersion, with 5 for "Navy" and 2 for
    ''' anything else. The dropdown is locked while FA_Q1 is True.
    ''' </summary>
    Private Sub ApplyFormAppearance(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton10.Click
        Try
            If StartUpModule.myWordVersion = "Navy" Then
                SettingsAccess.GetSettings().FormAppearance = 5
                Me.GetDropButton7.Text = cn.Base_Settings_Label_DefaultThemeLicenseMode
            Else
                SettingsAccess.GetSettings().FormAppearance = 2
                Me.GetDropButton7.Text = cn.Base_Settings_Label_ProfessionalSystemThemeLicenseMode
            End If
            SettingsAccess.GetSettings().FormAppearanceText = Me.GetDropButton7.Text
            Me.GetDropButton7.Enabled = False
            SettingsAccess.GetSettings().FA_Q1 = True
            SettingsAccess.GetSettings().Save()
            ' The palette is applied from the stored value after Save(), so the screen matches
            ' what was persisted.
            Me.GetManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

    ''' <summary>
    ''' This only unlocks the dropdown. FormAppearance is left unchanged, so the palette reapplied
    ''' here is the last saved one.
    ''' </summary>
    Private Sub ResetFormAppearance(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetRadioButton9.Click
        Try
            Me.GetDropButton7.Enabled = True
            SettingsAccess.GetSettings().FA_Q1 = False
            SettingsAccess.GetSettings().Save()
            Me.GetManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Help Me "

    Private Sub ShowHelpTopic(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        Try
            ' The two parts are joined with no separator, so InstallPath and KeyPath together must
            ' already form a valid help file path.
            Help.ShowHelp(Me, StartUpModule.sProgramDir + "" + StartUpModule.myHelpFile, HelpNavigator.Topic, cn.Base_HelpTopicTitle_Help_Table_of_Contents)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

End Class
