Imports ComponentFactory.Krypton.Toolkit

Partial Public Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


#Region "Form EventHandlers"

    ''' <summary>
    ''' Maps the theme name shown on GetDropButton7 to a palette mode, stores both the mode and the
    ''' name, saves, and then applies the mode. The button text must equal one of the decoded names
    ''' exactly. If it matches none, the previous FormAppearance is saved and re-applied unchanged.
    ''' </summary>
    Private Sub ApplyFormAppearance()
        Try

            ' GetDropButton7().Text is read again for each branch, so nothing may change it while
            ' this chain runs.
            If GetDropButton7.Text = ResourceDecoder.DecryptString(708587330) Then

                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Office2010Blue
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587330)

            ElseIf GetDropButton7.Text = ResourceDecoder.DecryptString(708587389) Then

                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Office2010Silver
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587389)

            ElseIf GetDropButton7.Text = ResourceDecoder.DecryptString(708587286) Then

                GetManager.GlobalPalette = GlobalPalette

                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587286)

            ElseIf GetDropButton7.Text = ResourceDecoder.DecryptString(708587312) Then


                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Office2007Blue
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587312)

            ElseIf GetDropButton7.Text = ResourceDecoder.DecryptString(708587307) Then


                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Office2007Silver
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587307)

            ElseIf GetDropButton7.Text = ResourceDecoder.DecryptString(708587204) Then


                ' Same order as the other custom themes: the palette is set first, then the mode.
                GetManager.GlobalPalette = PaletteTwo

                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587204)

            ElseIf GetDropButton7.Text = ResourceDecoder.DecryptString(708587262) Then


                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.ProfessionalOffice2003
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587262)

            ElseIf GetDropButton7.Text = ResourceDecoder.DecryptString(708587137) Then


                ' Same order as the other custom themes: the palette is set first, then the mode.
                GetManager.GlobalPalette = PaletteThree
                SettingsAccess.GetSettings().FormAppearance = PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587137)
            End If
            ' Save runs on every call, including when no branch matched.
            SettingsAccess.GetSettings().Save()
            ' The mode is taken back from the settings rather than from a local value, so the
            ' window always shows what was just saved.
            GetManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            ' Errors are reported in a message box and not rethrown, so a failed theme change
            ' leaves the form open with the old palette.
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub


#Region "RefKeyboard Events"

    ''' <summary>
    ''' Refreshes the format group whose drop button has focus. It shows or hides the decimal picker
    ''' and fills that group's preview box from TableFormulaModule.Labels. If none of the six drop
    ''' buttons has focus, only InitLabels runs.
    ''' </summary>
    Private Sub RefreshFieldState()
        Dim ActiveControl As String = Nothing
        Dim aCSel As String = Nothing
        Dim NString As String = Nothing

        Try
            ' The label table is rebuilt before any lookup, so the lookups below always read
            ' current values.
            OtherMacros.myNumDecArray()

            ' Focus decides which of the three groups is refreshed. The menu handlers rely on the
            ' drop button still holding focus while its item is clicked.
            If GetDropButton1.Focused Or GetDropButton2.Focused Then
                ActiveControl = GetDropButton1.Text
                aCSel = GetDropButton2.Text


                ' With this format the decimal picker and its label are hidden, and the text box
                ' is left editable for free entry. Its current text is neither overwritten nor
                ' saved here.
                If ActiveControl = ResourceDecoder.DecryptString(708589730) Then
                    GetDropButton2.Visible = False
                    GetLabel2.Visible = False
                    GetTextBox6.Enabled = True
                Else
                    GetDropButton2.Visible = True
                    GetLabel2.Visible = True
                    GetTextBox6.Enabled = False

                    If ActiveControl = ResourceDecoder.DecryptString(708589649) Then
                        ' Row 0 to 3 comes from the format and the column from the decimal text.
                        ' Val("2") gives 2, so this reads Labels(0, 2). Text with no leading
                        ' digits gives Val 0, so column 0 is used. A column outside the array
                        ' throws, and the Catch below reports it.
                        NString = OtherMacros.myNumFormatArray(0, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589662) Then
                        NString = OtherMacros.myNumFormatArray(1, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589642) Then
                        NString = OtherMacros.myNumFormatArray(2, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589693) Then
                        NString = OtherMacros.myNumFormatArray(3, CInt(Val(aCSel)))
                    End If

                    ' If the format text matches none of the four names, NString is still Nothing
                    ' and the box is cleared.
                    GetTextBox6.Text = NString
                    SettingsAccess.GetSettings().NumericString_FB = GetTextBox6.Text
                End If

            ElseIf GetDropButton3.Focused Or GetDropButton4.Focused Then

                ActiveControl = GetDropButton3.Text
                aCSel = GetDropButton4.Text


                ' Same layout and lookup as the first group, applied to GetDropButton3 and
                ' GetDropButton4 with GetTextBox5.
                If ActiveControl = ResourceDecoder.DecryptString(708589730) Then
                    GetDropButton4.Visible = False
                    GetLabel4.Visible = False
                    GetTextBox5.Enabled = True
                Else
                    GetDropButton4.Visible = True
                    GetLabel4.Visible = True
                    GetTextBox5.Enabled = False

                    If ActiveControl = ResourceDecoder.DecryptString(708589649) Then
                        NString = OtherMacros.myNumFormatArray(0, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589662) Then
                        NString = OtherMacros.myNumFormatArray(1, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589642) Then
                        NString = OtherMacros.myNumFormatArray(2, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589693) Then
                        NString = OtherMacros.myNumFormatArray(3, CInt(Val(aCSel)))
                    End If

                    GetTextBox5.Text = NString
                    SettingsAccess.GetSettings().NumericString_NF = GetTextBox5.Text
                    ' Of the three groups, only this one writes the settings file from inside
                    ' RefreshFieldState.
                    SettingsAccess.GetSettings().Save()
                End If

            ElseIf GetDropButton5.Focused Or GetDropButton6.Focused Then

                ActiveControl = GetDropButton5.Text
                aCSel = GetDropButton6.Text


                ' Same layout and lookup as the first group, applied to GetDropButton5 and
                ' GetDropButton6 with GetTextBox7.
                If ActiveControl = ResourceDecoder.DecryptString(708589730) Then
                    GetDropButton6.Visible = False
                    GetLabel6.Visible = False
                    GetTextBox4.Enabled = True
                Else
                    GetDropButton6.Visible = True
                    GetLabel6.Visible = True
                    GetTextBox4.Enabled = False

                    If ActiveControl = ResourceDecoder.DecryptString(708589649) Then
                        NString = OtherMacros.myNumFormatArray(0, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589662) Then
                        NString = OtherMacros.myNumFormatArray(1, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589642) Then
                        NString = OtherMacros.myNumFormatArray(2, CInt(Val(aCSel)))
                    ElseIf ActiveControl = ResourceDecoder.DecryptString(708589693) Then
                        NString = OtherMacros.myNumFormatArray(3, CInt(Val(aCSel)))
                    End If

                    GetTextBox4.Text = NString
                    SettingsAccess.GetSettings().NumericString_TL = GetTextBox4.Text
                End If
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

#End Region

#Region "Changing Format Events"

#Region "Format Button Lists"

    ''' <summary>
    ''' Shared by all three format drop buttons. The item's text goes to whichever format button has
    ''' focus, along with the matching _FB, _NF or _TL setting. If none has focus, nothing is
    ''' stored.
    ''' </summary>
    Private Sub OnNumericFormatOneChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppearanceOnItem.Click
        Try
            If GetDropButton1.Focused Then
                GetDropButton1.Text = AppearanceOnItem.Text
                SettingsAccess.GetSettings().NumericFormat_FB = GetDropButton1.Text
            ElseIf GetDropButton3.Focused Then
                GetDropButton3.Text = AppearanceOnItem.Text
                SettingsAccess.GetSettings().NumericFormat_NF = GetDropButton3.Text
            ElseIf GetDropButton5.Focused Then
                GetDropButton5.Text = AppearanceOnItem.Text
                SettingsAccess.GetSettings().NumericFormat_TL = GetDropButton5.Text
            End If

            ' This runs after the new text is set, because RefreshFieldState reads the format from
            ' the button text.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnNumericFormatOneChanged, using FormatOneItem.
    ''' </summary>
    Private Sub OnNumericFormatTwoChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormatOneItem.Click
        Try
            If GetDropButton1.Focused Then
                GetDropButton1.Text = FormatOneItem.Text
                SettingsAccess.GetSettings().NumericFormat_FB = GetDropButton1.Text
            ElseIf GetDropButton3.Focused Then
                GetDropButton3.Text = FormatOneItem.Text
                SettingsAccess.GetSettings().NumericFormat_NF = GetDropButton3.Text
            ElseIf GetDropButton5.Focused Then
                GetDropButton5.Text = FormatOneItem.Text
                SettingsAccess.GetSettings().NumericFormat_TL = GetDropButton5.Text
            End If

            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnNumericFormatOneChanged, using FormatTwoItem.
    ''' </summary>
    Private Sub OnNumericFormatThreeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormatTwoItem.Click
        Try
            If GetDropButton1.Focused Then
                GetDropButton1.Text = FormatTwoItem.Text
                SettingsAccess.GetSettings().NumericFormat_FB = GetDropButton1.Text
            ElseIf GetDropButton3.Focused Then
                GetDropButton3.Text = FormatTwoItem.Text
                SettingsAccess.GetSettings().NumericFormat_NF = GetDropButton3.Text
            ElseIf GetDropButton5.Focused Then
                GetDropButton5.Text = FormatTwoItem.Text
                SettingsAccess.GetSettings().NumericFormat_TL = GetDropButton5.Text
            End If

            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnNumericFormatOneChanged, using FormatThreeItem.
    ''' </summary>
    Private Sub OnNumericFormatFourChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormatThreeItem.Click
        Try
            If GetDropButton1.Focused Then
                GetDropButton1.Text = FormatThreeItem.Text
                SettingsAccess.GetSettings().NumericFormat_FB = GetDropButton1.Text
            ElseIf GetDropButton3.Focused Then
                GetDropButton3.Text = FormatThreeItem.Text
                SettingsAccess.GetSettings().NumericFormat_NF = GetDropButton3.Text
            ElseIf GetDropButton5.Focused Then
                GetDropButton5.Text = FormatThreeItem.Text
                SettingsAccess.GetSettings().NumericFormat_TL = GetDropButton5.Text
            End If

            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnNumericFormatOneChanged, using FormatFourItem.
    ''' </summary>
    Private Sub OnNumericFormatFiveChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberOneItem.Click
        Try
            If GetDropButton1.Focused Then
                GetDropButton1.Text = NumberOneItem.Text
                SettingsAccess.GetSettings().NumericFormat_FB = GetDropButton1.Text
            ElseIf GetDropButton3.Focused Then
                GetDropButton3.Text = NumberOneItem.Text
                SettingsAccess.GetSettings().NumericFormat_NF = GetDropButton3.Text
            ElseIf GetDropButton5.Focused Then
                GetDropButton5.Text = NumberOneItem.Text
                SettingsAccess.GetSettings().NumericFormat_TL = GetDropButton5.Text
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
    ''' number in the range of TableFormulaModule.Labels.
    ''' </summary>
    Private Sub OnDecimalSettingOneChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlItemOne.Click
        Try
            If GetDropButton2.Focused Then
                GetDropButton2.Text = TlItemOne.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = GetDropButton2.Text

            ElseIf GetDropButton4.Focused Then
                GetDropButton4.Text = TlItemOne.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = GetDropButton4.Text

            ElseIf GetDropButton6.Focused Then
                GetDropButton6.Text = TlItemOne.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = GetDropButton6.Text

            End If
            ' Runs after the new text is set, so the preview lookup uses the new column.
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using TlItemTwo.
    ''' </summary>
    Private Sub OnDecimalSettingTwoChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlItemTwo.Click
        Try
            If GetDropButton2.Focused Then
                GetDropButton2.Text = TlItemTwo.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = GetDropButton2.Text

            ElseIf GetDropButton4.Focused Then
                GetDropButton4.Text = TlItemTwo.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = GetDropButton4.Text

            ElseIf GetDropButton6.Focused Then
                GetDropButton6.Text = TlItemTwo.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = GetDropButton6.Text

            End If
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using TlItemThree.
    ''' </summary>
    Private Sub OnDecimalSettingThreeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlItemThree.Click
        Try
            If GetDropButton2.Focused Then
                GetDropButton2.Text = TlItemThree.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = GetDropButton2.Text

            ElseIf GetDropButton4.Focused Then
                GetDropButton4.Text = TlItemThree.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = GetDropButton4.Text

            ElseIf GetDropButton6.Focused Then
                GetDropButton6.Text = TlItemThree.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = GetDropButton6.Text

            End If
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using TlItemFour.
    ''' </summary>
    Private Sub OnDecimalSettingFourChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlItemFour.Click
        Try
            If GetDropButton2.Focused Then
                GetDropButton2.Text = TlItemFour.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = GetDropButton2.Text

            ElseIf GetDropButton4.Focused Then
                GetDropButton4.Text = TlItemFour.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = GetDropButton4.Text

            ElseIf GetDropButton6.Focused Then
                GetDropButton6.Text = TlItemFour.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = GetDropButton6.Text

            End If
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using AppearanceOffItem.
    ''' </summary>
    Private Sub OnDecimalSettingFiveChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppearanceOffItem.Click
        Try
            If GetDropButton2.Focused Then
                GetDropButton2.Text = AppearanceOffItem.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = GetDropButton2.Text

            ElseIf GetDropButton4.Focused Then
                GetDropButton4.Text = AppearanceOffItem.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = GetDropButton4.Text

            ElseIf GetDropButton6.Focused Then
                GetDropButton6.Text = AppearanceOffItem.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = GetDropButton6.Text

            End If
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using ItemFive.
    ''' </summary>
    Private Sub OnDecimalSettingSixChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemFive.Click
        Try
            If GetDropButton2.Focused Then
                GetDropButton2.Text = ItemFive.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = GetDropButton2.Text

            ElseIf GetDropButton4.Focused Then
                GetDropButton4.Text = ItemFive.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = GetDropButton4.Text

            ElseIf GetDropButton6.Focused Then
                GetDropButton6.Text = ItemFive.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = GetDropButton6.Text

            End If
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same routing as OnDecimalSettingOneChanged, using ItemSix.
    ''' </summary>
    Private Sub OnDecimalSettingSevenChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemSix.Click
        Try
            If GetDropButton2.Focused Then
                GetDropButton2.Text = ItemSix.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = GetDropButton2.Text

            ElseIf GetDropButton4.Focused Then
                GetDropButton4.Text = ItemSix.Text
                SettingsAccess.GetSettings().DecimalSetting_NF = GetDropButton4.Text

            ElseIf GetDropButton6.Focused Then
                GetDropButton6.Text = ItemSix.Text
                SettingsAccess.GetSettings().DecimalSetting_TL = GetDropButton6.Text

            End If
            RefreshFieldState()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub


#End Region

#End Region


#Region "Appearance SubMenu Events"

    ''' <summary>
    ''' Copies the menu item's text onto GetDropButton7 before applying it, because
    ''' ApplyFormAppearance picks the theme from that text. The item text must match one of its
    ''' decoded names.
    ''' </summary>
    Private Sub OnAppearanceOneChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemFourteen.Click
        Try
            GetDropButton7.Text = ItemFourteen.Text
            ApplyFormAppearance()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same as OnAppearanceOneChanged, using ItemSeven.
    ''' </summary>
    Private Sub OnAppearanceTwoChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemSeven.Click
        Try
            GetDropButton7.Text = ItemSeven.Text
            ApplyFormAppearance()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same as OnAppearanceOneChanged, using ItemEight.
    ''' </summary>
    Private Sub OnAppearanceThreeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemEight.Click
        Try
            GetDropButton7.Text = ItemEight.Text
            ApplyFormAppearance()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Same as OnAppearanceOneChanged, using ItemNine.
    ''' </summary>
    Private Sub OnAppearanceFourChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemNine.Click
        Try
            GetDropButton7.Text = ItemNine.Text
            ApplyFormAppearance()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

#End Region


#End Region

End Class
