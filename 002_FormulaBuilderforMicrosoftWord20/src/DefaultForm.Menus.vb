' Handles the menu clicks that set the form's theme, and the number format and decimal choices for
' three groups of fields named by the FB, NF and TL prefixes. Each format or decimal click copies
' its menu item's text onto whichever drop button has focus, records it in the matching setting,
' and then calls RefreshFieldState. RefreshFieldState uses the same focus test to pick the group,
' shows or hides its decimal picker, and looks up a preview string in
' OtherMacros.myNumFormatArray. Theme clicks copy their text onto FADropDown and call
' ApplyFormAppearance, which turns that text into a palette mode, saves the settings and applies
' the mode through KryptonManager1. All methods read and write settings through
' SettingsAccess.GetSettings() and show any exception in a message box instead of letting it
' propagate.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


#Region "Form EventHandlers"

    ''' <summary>
    ''' Maps the theme name shown on FADropDown to a palette mode, stores both the mode and the
    ''' name, saves, and then applies the mode. The button text must equal one of the decoded names
    ''' exactly. If it matches none, the previous FormAppearance is saved and re-applied unchanged.
    ''' </summary>
    Private Sub ApplyFormAppearance()
        ' Any exception from decoding, the settings object or the palette change is caught below
        ' and shown, so nothing propagates to the click handlers that call this method.
        Try

            ' FADropDown.Text is read again for each branch, so nothing may change it while
            ' this chain runs.
            If FADropDown.Text = ResourceDecoder.DecryptString(708587330) Then

                ' A built-in theme stores only the mode and leaves KryptonManager1.GlobalPalette
                ' as it was; the mode applied at the end of the method is what changes the look.
                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Office2010Blue
                ' The stored text is the same decoded name that was just matched, so
                ' FormAppearanceText records exactly which entry was chosen.
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587330)

            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587389) Then

                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Office2010Silver
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587389)

            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587286) Then

                ' The palette object is assigned before the mode is applied at the end of the
                ' method, so when the mode becomes Custom this palette is already in place.
                KryptonManager1.GlobalPalette = GlobalPalette

                ' Three entries store PaletteModeManager.Custom, so FormAppearanceText is the only
                ' stored value that tells the GlobalPalette, PaletteTwo and PaletteThree choices
                ' apart.
                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587286)

            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587312) Then


                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Office2007Blue
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587312)

            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587307) Then


                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Office2007Silver
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587307)

            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587204) Then


                ' Second custom entry, with the same order as the GlobalPalette branch: the
                ' palette first, then the mode and text.
                KryptonManager1.GlobalPalette = PaletteTwo

                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587204)

            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587262) Then


                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.ProfessionalOffice2003
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587262)

            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587137) Then


                ' Third custom entry, using PaletteThree. As in the other Custom branches, the
                ' palette is assigned before the mode is applied below.
                KryptonManager1.GlobalPalette = PaletteThree
                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587137)
            End If
            ' Save runs before the mode is applied. If applying the mode throws, the new choice is
            ' already stored and the Catch only reports the error.
            SettingsAccess.GetSettings().Save()
            ' The mode is read back from the settings object, not from a local variable, so this
            ' depends on GetSettings() returning the same object the branch above wrote to.
            KryptonManager1.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            ' Uses the same decoded title as every Catch in this file. After the dialog the method
            ' returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub


#Region "RefKeyboard Events"

    ''' <summary>
    ''' Refreshes the format group whose drop button has focus. It shows or hides the decimal picker
    ''' and fills that group's preview box from OtherMacros.myNumFormatArray. If none of the six
    ''' drop buttons has focus, only myNumDecArray runs.
    ''' </summary>
    Private Sub RefreshFieldState()
        ' All three start as Nothing. NString stays Nothing when the format text matches none of
        ' the four known names, and that Nothing is then written to the group's text box and
        ' copied into its setting.
        Dim FormatText As String = Nothing
        Dim DecimalText As String = Nothing
        Dim NString As String = Nothing

        Try
            ' Called first on every run, before any read of myNumFormatArray, and also when no
            ' group has focus.
            OtherMacros.myNumDecArray()

            ' VB's Or does not short-circuit, so both Focused properties are read. Either drop
            ' button of a group selects that group, and the groups are tried in FB, NF, TL order,
            ' so only the first focused group is updated.
            If FB_NFDropDown.Focused Or FB_DFDropDown.Focused Then
                FormatText = FB_NFDropDown.Text
                DecimalText = FB_DFDropDown.Text


                ' The first decoded name is the one format that takes no decimal count. The picker
                ' and its label are hidden and the text box is opened for typing. No lookup runs
                ' in this case, so neither FB_TextBox nor NumericString_FB is changed here.
                If FormatText = ResourceDecoder.DecryptString(708589730) Then
                    FB_DFDropDown.Visible = False
                    FB_DF_Label.Visible = False
                    FB_TextBox.Enabled = True
                Else
                    FB_DFDropDown.Visible = True
                    FB_DF_Label.Visible = True
                    ' For the other formats the box shows a computed string, so it is locked
                    ' against typing and the decimal picker is shown again.
                    FB_TextBox.Enabled = False

                    If FormatText = ResourceDecoder.DecryptString(708589649) Then
                        ' Row 0 to 3 comes from the format and the column from the decimal text.
                        ' Val("2") gives 2, so this reads myNumFormatArray(0, 2). Text with no leading
                        ' digits gives Val 0, so column 0 is used. A column outside the array
                        ' throws, and the Catch below reports it.
                        NString = OtherMacros.myNumFormatArray(0, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589662) Then
                        ' Val reads up to the first character that cannot be part of a number, and
                        ' CInt rounds halves to even. So "3 places" gives column 3, "1.5" gives 2
                        ' and "2.5" gives 2. A negative value such as "-1" is outside the array
                        ' and throws.
                        NString = OtherMacros.myNumFormatArray(1, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589642) Then
                        NString = OtherMacros.myNumFormatArray(2, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589693) Then
                        NString = OtherMacros.myNumFormatArray(3, CInt(Val(DecimalText)))
                    End If

                    ' The box is written only in this branch, so while the decimal picker is
                    ' visible it holds the latest lookup.
                    FB_TextBox.Text = NString
                    ' The value is copied back from the box, not from NString. No Save is called
                    ' for this group, so the value is persisted only by a later Save, such as the
                    ' one in ApplyFormAppearance or in the NF branch below.
                    SettingsAccess.GetSettings().NumericString_FB = FB_TextBox.Text
                End If

            ElseIf NF_NFDropDown.Focused Or NF_DFDropDown.Focused Then

                ' DecimalText is read even when the picker is hidden, but it is used only when the
                ' format needs a column.
                FormatText = NF_NFDropDown.Text
                DecimalText = NF_DFDropDown.Text


                ' Same layout and lookup as the first group, applied to NF_NFDropDown and
                ' NF_DFDropDown with NF_TextBox.
                If FormatText = ResourceDecoder.DecryptString(708589730) Then
                    NF_DFDropDown.Visible = False
                    NF_DF_Label.Visible = False
                    NF_TextBox.Enabled = True
                Else
                    NF_DFDropDown.Visible = True
                    NF_DF_Label.Visible = True
                    NF_TextBox.Enabled = False

                    If FormatText = ResourceDecoder.DecryptString(708589649) Then
                        ' Same row mapping as the FB group: the four names pick rows 0 to 3 in the
                        ' order they are tested.
                        NString = OtherMacros.myNumFormatArray(0, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589662) Then
                        NString = OtherMacros.myNumFormatArray(1, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589642) Then
                        NString = OtherMacros.myNumFormatArray(2, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589693) Then
                        NString = OtherMacros.myNumFormatArray(3, CInt(Val(DecimalText)))
                    End If

                    NF_TextBox.Text = NString
                    SettingsAccess.GetSettings().NumericString_NF = NF_TextBox.Text
                    ' Unlike the FB and TL groups, this group saves straight after storing its
                    ' string.
                    SettingsAccess.GetSettings().Save()
                End If

            ElseIf TL_NFDropDown.Focused Or TL_DFDropDown.Focused Then

                ' TL follows the same steps as FB, including leaving out Save after storing its
                ' string.
                FormatText = TL_NFDropDown.Text
                DecimalText = TL_DFDropDown.Text


                ' Same layout and lookup as the first group, applied to TL_NFDropDown and
                ' TL_DFDropDown with TL_TextBox.
                If FormatText = ResourceDecoder.DecryptString(708589730) Then
                    TL_DFDropDown.Visible = False
                    TL_DF_Label.Visible = False
                    TL_TextBox.Enabled = True
                Else
                    TL_DFDropDown.Visible = True
                    TL_DF_Label.Visible = True
                    TL_TextBox.Enabled = False

                    If FormatText = ResourceDecoder.DecryptString(708589649) Then
                        NString = OtherMacros.myNumFormatArray(0, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589662) Then
                        NString = OtherMacros.myNumFormatArray(1, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589642) Then
                        NString = OtherMacros.myNumFormatArray(2, CInt(Val(DecimalText)))
                    ElseIf FormatText = ResourceDecoder.DecryptString(708589693) Then
                        NString = OtherMacros.myNumFormatArray(3, CInt(Val(DecimalText)))
                    End If

                    TL_TextBox.Text = NString
                    ' Stored without a Save, as in the FB group.
                    SettingsAccess.GetSettings().NumericString_TL = TL_TextBox.Text
                End If
            End If

        Catch ex As Exception

            ' Out-of-range columns from the lookups above reach this handler. The click handler
            ' that called this method therefore does not see the exception.
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

#End Region

#Region "Changing Format Events"

#Region "Format Button Lists"

    ''' <summary>
    ''' Click handler for KryptonContextMenuItem1. It relies on the format drop button that opened
    ''' the menu still having focus. The text goes to the first of FB, NF and TL whose format drop
    ''' button is focused and is stored in that group's NumericFormat setting. RefreshFieldState
    ''' then rebuilds that group's preview. If none is focused, nothing is stored, but
    ''' RefreshFieldState still runs.
    ''' </summary>
    Private Sub OnNumericFormatOneChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem1.Click
        Try
            If FB_NFDropDown.Focused Then
                ' The drop button's text is set before RefreshFieldState runs, because
                ' RefreshFieldState reads the chosen format from this text.
                FB_NFDropDown.Text = KryptonContextMenuItem1.Text
                ' The setting is copied from the drop button, so both hold the same string. No
                ' Save happens here.
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            ElseIf NF_NFDropDown.Focused Then
                NF_NFDropDown.Text = KryptonContextMenuItem1.Text
                SettingsAccess.GetSettings().NumericFormat_NF = NF_NFDropDown.Text
            ElseIf TL_NFDropDown.Focused Then
                TL_NFDropDown.Text = KryptonContextMenuItem1.Text
                SettingsAccess.GetSettings().NumericFormat_TL = TL_NFDropDown.Text
            End If

            ' Runs whichever branch matched. RefreshFieldState also picks its group by focus, so
            ' it refreshes the same group that was just updated.
            RefreshFieldState()

        Catch ex As Exception

            ' RefreshFieldState catches its own exceptions, so this dialog appears only for
            ' failures in setting the text or the setting above.
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnNumericFormatOneChanged, using KryptonContextMenuItem2.
    ''' </summary>
    Private Sub OnNumericFormatTwoChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem2.Click
        Try
            ' As in the first handler, the first focused group in FB, NF, TL order takes the item
            ' text.
            If FB_NFDropDown.Focused Then
                FB_NFDropDown.Text = KryptonContextMenuItem2.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            ElseIf NF_NFDropDown.Focused Then
                NF_NFDropDown.Text = KryptonContextMenuItem2.Text
                SettingsAccess.GetSettings().NumericFormat_NF = NF_NFDropDown.Text
            ElseIf TL_NFDropDown.Focused Then
                TL_NFDropDown.Text = KryptonContextMenuItem2.Text
                SettingsAccess.GetSettings().NumericFormat_TL = TL_NFDropDown.Text
            End If

            ' Any lookup failure is reported by RefreshFieldState's own message box, not by this
            ' handler's Catch.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnNumericFormatOneChanged, using KryptonContextMenuItem3.
    ''' </summary>
    Private Sub OnNumericFormatThreeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem3.Click
        Try
            ' The drop button text and the setting are updated together, so they stay equal for
            ' whichever group matched.
            If FB_NFDropDown.Focused Then
                FB_NFDropDown.Text = KryptonContextMenuItem3.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            ElseIf NF_NFDropDown.Focused Then
                NF_NFDropDown.Text = KryptonContextMenuItem3.Text
                SettingsAccess.GetSettings().NumericFormat_NF = NF_NFDropDown.Text
            ElseIf TL_NFDropDown.Focused Then
                TL_NFDropDown.Text = KryptonContextMenuItem3.Text
                SettingsAccess.GetSettings().NumericFormat_TL = TL_NFDropDown.Text
            End If

            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnNumericFormatOneChanged, using KryptonContextMenuItem4.
    ''' </summary>
    Private Sub OnNumericFormatFourChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem4.Click
        Try
            ' If the format drop buttons of two groups report focus at once, only the earlier one
            ' in this chain is changed.
            If FB_NFDropDown.Focused Then
                FB_NFDropDown.Text = KryptonContextMenuItem4.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            ElseIf NF_NFDropDown.Focused Then
                NF_NFDropDown.Text = KryptonContextMenuItem4.Text
                SettingsAccess.GetSettings().NumericFormat_NF = NF_NFDropDown.Text
            ElseIf TL_NFDropDown.Focused Then
                TL_NFDropDown.Text = KryptonContextMenuItem4.Text
                SettingsAccess.GetSettings().NumericFormat_TL = TL_NFDropDown.Text
            End If

            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnNumericFormatOneChanged, using KryptonContextMenuItem5.
    ''' </summary>
    Private Sub OnNumericFormatFiveChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem5.Click
        Try
            ' Same focus routing as the other format items. RefreshFieldState below reads the text
            ' this branch writes.
            If FB_NFDropDown.Focused Then
                FB_NFDropDown.Text = KryptonContextMenuItem5.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            ElseIf NF_NFDropDown.Focused Then
                NF_NFDropDown.Text = KryptonContextMenuItem5.Text
                SettingsAccess.GetSettings().NumericFormat_NF = NF_NFDropDown.Text
            ElseIf TL_NFDropDown.Focused Then
                TL_NFDropDown.Text = KryptonContextMenuItem5.Text
                SettingsAccess.GetSettings().NumericFormat_TL = TL_NFDropDown.Text
            End If

            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

#End Region

#Region "Decimal Button Lists"


    ''' <summary>
    ''' Shared by the three decimal drop buttons, routed by focus like the format handlers. The
    ''' stored text later becomes the column index through Val, so the item text must start with a
    ''' number in the range of OtherMacros.myNumFormatArray.
    ''' </summary>
    Private Sub OnDecimalSettingOneChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem6.Click
        Try
            ' Tests the decimal drop buttons, not the format ones, so a decimal item only reaches
            ' a group whose decimal picker has focus.
            If FB_DFDropDown.Focused Then
                FB_DFDropDown.Text = KryptonContextMenuItem6.Text
                ' Stored as the raw item text. The column number is derived from it only when
                ' RefreshFieldState applies Val to it.
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text

            ElseIf NF_DFDropDown.Focused Then
                NF_DFDropDown.Text = KryptonContextMenuItem6.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = NF_DFDropDown.Text

            ElseIf TL_DFDropDown.Focused Then
                TL_DFDropDown.Text = KryptonContextMenuItem6.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = TL_DFDropDown.Text

            End If
            ' With the picker still focused, RefreshFieldState takes the same group's branch and
            ' recomputes the preview from that group's current format and this new decimal text.
            ' For example, if the format matches the second name tested there and the item text is
            ' "4", the preview is myNumFormatArray(1, 4).
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using KryptonContextMenuItem7.
    ''' </summary>
    Private Sub OnDecimalSettingTwoChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem7.Click
        Try
            ' Same order as the first decimal handler: set the text, store it, then refresh.
            If FB_DFDropDown.Focused Then
                FB_DFDropDown.Text = KryptonContextMenuItem7.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text

            ElseIf NF_DFDropDown.Focused Then
                NF_DFDropDown.Text = KryptonContextMenuItem7.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = NF_DFDropDown.Text

            ElseIf TL_DFDropDown.Focused Then
                TL_DFDropDown.Text = KryptonContextMenuItem7.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = TL_DFDropDown.Text

            End If
            ' The refresh uses the text set above. An item text outside the array's columns ends
            ' in RefreshFieldState's error dialog.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using KryptonContextMenuItem8.
    ''' </summary>
    Private Sub OnDecimalSettingThreeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem8.Click
        Try
            If FB_DFDropDown.Focused Then
                FB_DFDropDown.Text = KryptonContextMenuItem8.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text

            ElseIf NF_DFDropDown.Focused Then
                NF_DFDropDown.Text = KryptonContextMenuItem8.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = NF_DFDropDown.Text

            ElseIf TL_DFDropDown.Focused Then
                TL_DFDropDown.Text = KryptonContextMenuItem8.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = TL_DFDropDown.Text

            End If
            ' If no decimal picker has focus, nothing is stored, and the refresh only matches a
            ' group if one of its format drop buttons is focused.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using KryptonContextMenuItem9.
    ''' </summary>
    Private Sub OnDecimalSettingFourChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem9.Click
        Try
            If FB_DFDropDown.Focused Then
                FB_DFDropDown.Text = KryptonContextMenuItem9.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text

            ElseIf NF_DFDropDown.Focused Then
                NF_DFDropDown.Text = KryptonContextMenuItem9.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = NF_DFDropDown.Text

            ElseIf TL_DFDropDown.Focused Then
                TL_DFDropDown.Text = KryptonContextMenuItem9.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = TL_DFDropDown.Text

            End If
            ' Recomputes the preview for the group whose picker received this item's text.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using KryptonContextMenuItem10.
    ''' </summary>
    Private Sub OnDecimalSettingFiveChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem10.Click
        Try
            If FB_DFDropDown.Focused Then
                FB_DFDropDown.Text = KryptonContextMenuItem10.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text

            ElseIf NF_DFDropDown.Focused Then
                NF_DFDropDown.Text = KryptonContextMenuItem10.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = NF_DFDropDown.Text

            ElseIf TL_DFDropDown.Focused Then
                TL_DFDropDown.Text = KryptonContextMenuItem10.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = TL_DFDropDown.Text

            End If
            ' The preview and its NumericString setting change only if the group's format is one
            ' of the four looked-up names.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using KryptonContextMenuItem11.
    ''' </summary>
    Private Sub OnDecimalSettingSixChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem11.Click
        Try
            If FB_DFDropDown.Focused Then
                FB_DFDropDown.Text = KryptonContextMenuItem11.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text

            ElseIf NF_DFDropDown.Focused Then
                NF_DFDropDown.Text = KryptonContextMenuItem11.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = NF_DFDropDown.Text

            ElseIf TL_DFDropDown.Focused Then
                TL_DFDropDown.Text = KryptonContextMenuItem11.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = TL_DFDropDown.Text

            End If
            ' Same refresh step as the other decimal items.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using KryptonContextMenuItem12.
    ''' </summary>
    Private Sub OnDecimalSettingSevenChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem12.Click
        Try
            If FB_DFDropDown.Focused Then
                FB_DFDropDown.Text = KryptonContextMenuItem12.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text

            ElseIf NF_DFDropDown.Focused Then
                NF_DFDropDown.Text = KryptonContextMenuItem12.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = NF_DFDropDown.Text

            ElseIf TL_DFDropDown.Focused Then
                TL_DFDropDown.Text = KryptonContextMenuItem12.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = TL_DFDropDown.Text

            End If
            ' The last decimal item, routed and refreshed like the rest.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub


#End Region

#End Region


#Region "Appearance SubMenu Events"

    ''' <summary>
    ''' Copies the menu item's text onto FADropDown before applying it, because
    ''' ApplyFormAppearance picks the theme from that text. The item text must match one of its
    ''' decoded names.
    ''' </summary>
    Private Sub OnAppearanceOneChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem13.Click
        Try
            ' The text must be set first, because ApplyFormAppearance takes no parameter and reads
            ' FADropDown.Text.
            FADropDown.Text = KryptonContextMenuItem13.Text
            ' ApplyFormAppearance shows its own exceptions, so this Catch handles only a failure
            ' in the text assignment above.
            ApplyFormAppearance()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same as OnAppearanceOneChanged, using KryptonContextMenuItem14.
    ''' </summary>
    Private Sub OnAppearanceTwoChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem14.Click
        Try
            ' FADropDown keeps the item text even when it matches no theme name, so the button can
            ' then show a name that differs from the stored FormAppearanceText.
            FADropDown.Text = KryptonContextMenuItem14.Text
            ApplyFormAppearance()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same as OnAppearanceOneChanged, using KryptonContextMenuItem15.
    ''' </summary>
    Private Sub OnAppearanceThreeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem15.Click
        Try
            ' Same text-then-apply order as the first appearance handler.
            FADropDown.Text = KryptonContextMenuItem15.Text
            ApplyFormAppearance()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same as OnAppearanceOneChanged, using KryptonContextMenuItem16.
    ''' </summary>
    Private Sub OnAppearanceFourChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem16.Click
        Try
            ' Choosing an entry applies and saves it immediately; no separate confirmation step
            ' follows.
            FADropDown.Text = KryptonContextMenuItem16.Text
            ApplyFormAppearance()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

#End Region


#End Region

End Class
