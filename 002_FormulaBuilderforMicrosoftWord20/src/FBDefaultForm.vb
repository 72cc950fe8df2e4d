''' <summary>
''' Settings form that copies the shared settings object into its controls on load and writes each
''' user change back to it. Load registers the form in myFormLibrary and MenuAction, and FormClosed
''' clears those entries, so other code can tell whether the form is open. Appearance choices go
''' through Save_Setting, which turns the drop button text into a Krypton palette mode, saves it and
''' applies it. Number-format choices go through Select_Number, which rebuilds the format string
''' from the two drop buttons and the tables that OtherMacros.myNumDecArray fills. The radio buttons
''' handle Click, so assigning Checked in Load does not run their handlers.
''' </summary>
Public Class FBDefaultForm


#Region "Form Events"
    ''' <summary>
    ''' Undoes the three registrations made in Load, so the shared flag and references no longer
    ''' point to a closed form. Errors are shown in a message box rather than rethrown, the same
    ''' pattern that every handler in this form uses.
    ''' </summary>
    Private Sub FBDefaultForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            myFormLibrary.myDefaultForm = Nothing
            MenuAction.FRTFormOpened = False
            myFormLibrary.FRTActiveForm = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try

    End Sub
    ''' <summary>
    ''' Copies the stored settings into the controls and sets their enabled and visible states.
    ''' Nothing is written back here except through FB_TextBox.TextChanged, which stores and saves
    ''' when filling the text box changes its text.
    ''' </summary>
    Private Sub FB_Default_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            myFormLibrary.myDefaultForm = Me
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me
            Me.Icon = Resources2.GetIcon()

            ' When FA_Q1 is set, the appearance choice is locked and the palette follows the Word
            ' version: one version string selects Office2010Blue and any other selects
            ' Office2007Blue. Otherwise the stored palette mode and its display text are applied
            ' as saved.
            If SettingsAccess.GetSettings().FA_Q1 = True Then
                FA_Radio_T.Checked = True
                FADropDown.Enabled = False
                If StartUpModule.myWordVersion = ResourceDecoder.DecryptString(708579678) Then
                    FADropDown.Text = ResourceDecoder.DecryptString(708587330)
                    Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
                Else
                    FADropDown.Text = ResourceDecoder.DecryptString(708587312)
                    Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue
                End If
            Else
                FA_Radio_F.Checked = True
                FADropDown.Enabled = True
                FADropDown.Text = SettingsAccess.GetSettings().FormAppearanceText
                Me.KryptonManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
            End If

            ' FB_Q1 and FB_Q2 each decide which radio button of a pair is checked, so exactly one
            ' button of each pair starts checked.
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

            ' The drop button texts are restored as stored. Select_Number is not run here, so the
            ' text box shows the stored string rather than one rebuilt from the tables.
            FB_NFDropDown.Text = SettingsAccess.GetSettings().NumericFormat_FB
            FB_DFDropDown.Text = SettingsAccess.GetSettings().DecimalSetting_FB

            ' Assigning a different text raises TextChanged, which stores the text back and calls
            ' Save.
            FB_TextBox.Text = SettingsAccess.GetSettings().NumericString_FB
            ' The fifth number-format item enables free text in FB_TextBox and hides the decimal
            ' choice. Other items derive the text from myNumFormatArray.
            If FB_NFDropDown.Text = ResourceDecoder.DecryptString(708589730) Then
                FB_DFDropDown.Visible = False
                FB_DF_Label.Visible = False
                FB_TextBox.Enabled = True
            Else
                FB_DFDropDown.Visible = True
                FB_DF_Label.Visible = True
                FB_TextBox.Enabled = False
            End If


            ' When FB_Q2 is set, both drop buttons are locked, as FB_Radio_T does on click. The
            ' text box keeps the enabled state chosen by the free-text check above.
            If FB_Radio_T.Checked = True Then
                FB_NFDropDown.Enabled = False
                FB_DFDropDown.Enabled = False
            Else
                FB_NFDropDown.Enabled = True
                FB_DFDropDown.Enabled = True
            End If


            ' The help path is the program folder, a decoded string and the help file name.
            ' HelpLabel_Click builds the same path and keyword, so the two must change together.
            HelpProvider1.HelpNamespace = StartUpModule.sProgramDir & ResourceDecoder.DecryptString(708584047) & StartUpModule.myHelpFile
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            Me.HelpProvider1.SetHelpKeyword(Me, ResourceDecoder.DecryptString(708579659))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Stores both the palette mode and the display text for the matching entry, saves, and then
    ''' applies the mode. If the text matches no entry, the stored values stay unchanged but are
    ''' still saved and reapplied.
    ''' </summary>
    Private Sub Save_Setting()
        Try
            If FADropDown.Text = ResourceDecoder.DecryptString(708587330) Then
                SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587330)
            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587389) Then
                SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587389)
            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587286) Then
                ' The three custom entries assign a palette object to GlobalPalette here, because
                ' the stored mode, Custom, does not by itself say which palette to use.
                Me.KryptonManager.GlobalPalette = Office2010BlackCustom
                SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587286)
            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587312) Then
                SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587312)
            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587307) Then
                SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Silver
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587307)
            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587204) Then
                Me.KryptonManager.GlobalPalette = Office2007BlackCustom
                SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587204)
            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587262) Then
                SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalOffice2003
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587262)
            ElseIf FADropDown.Text = ResourceDecoder.DecryptString(708587137) Then
                Me.KryptonManager.GlobalPalette = SparklePurplleCustom
                SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Custom
                SettingsAccess.GetSettings().FormAppearanceText = ResourceDecoder.DecryptString(708587137)
            End If

            ' Save runs before the palette is applied, so the choice is persisted even if applying
            ' it throws.
            SettingsAccess.GetSettings().Save()

            ' For custom entries this applies Custom, which uses the GlobalPalette assigned above.
            Me.KryptonManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub
#Region "Number Format"
    ''' <summary>
    ''' Derives the format string from the two drop buttons. myNumDecArray runs first on every call,
    ''' so myNumFormatArray is filled before it is indexed. The row is the format item (0–3), and the
    ''' column is Val of the decimal text. For example, the second format item with decimal text "2"
    ''' reads myNumFormatArray(1, 2). Val returns 0 for text that does not start with a number. An
    ''' index outside myNumFormatArray throws, and the Catch below reports it.
    ''' </summary>
    Private Sub Select_Number()


        Dim Text1, Text2, NewText As String
        Text1 = Nothing
        Text2 = Nothing
        NewText = Nothing
        Try

            OtherMacros.myNumDecArray()
            ' Acts only when one of the two drop buttons has focus. The menu handlers call this on
            ' every click, so a call made while focus is elsewhere changes nothing.
            If FB_NFDropDown.Focused = True Or FB_DFDropDown.Focused = True Then
                Text1 = FB_NFDropDown.Text
                Text2 = FB_DFDropDown.Text

                If Text1 = ResourceDecoder.DecryptString(708589730) Then
                    FB_DFDropDown.Visible = False
                    FB_DF_Label.Visible = False
                    FB_TextBox.Enabled = True
                Else
                    FB_DFDropDown.Visible = True
                    FB_DF_Label.Visible = True
                    FB_TextBox.Enabled = False

                    ' Each of the four format items selects one row. If Text1 matches none of
                    ' them, NewText stays Nothing and the text box is cleared. An empty decimal
                    ' text gives Val 0, so column 0 is read.
                    If Text1 = ResourceDecoder.DecryptString(708589649) Then
                        NewText = OtherMacros.myNumFormatArray(0, CInt(Val(Text2)))

                    ElseIf Text1 = ResourceDecoder.DecryptString(708589662) Then
                        NewText = OtherMacros.myNumFormatArray(1, CInt(Val(Text2)))

                    ElseIf Text1 = ResourceDecoder.DecryptString(708589642) Then
                        NewText = OtherMacros.myNumFormatArray(2, CInt(Val(Text2)))
                    ElseIf Text1 = ResourceDecoder.DecryptString(708589693) Then
                        NewText = OtherMacros.myNumFormatArray(3, CInt(Val(Text2)))
                    End If

                    ' Setting the text raises TextChanged when the text differs, and that handler
                    ' stores it and saves. The next line stores the same value without saving.
                    FB_TextBox.Text = NewText
                    SettingsAccess.GetSettings().NumericString_FB = FB_TextBox.Text
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' The five format menu handlers share this shape: the item text is copied and stored only
    ''' while FB_NFDropDown has focus, and then Select_Number rebuilds the format string. Save is
    ''' not called here; saving happens only if the rebuild changes the text box, whose TextChanged
    ''' handler saves.
    ''' </summary>
    Private Sub KryptonContextMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem1.Click
        Try
            If FB_NFDropDown.Focused = True Then
                FB_NFDropDown.Text = KryptonContextMenuItem1.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem2.Click
        Try
            If FB_NFDropDown.Focused = True Then
                FB_NFDropDown.Text = KryptonContextMenuItem2.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem3.Click
        Try
            If FB_NFDropDown.Focused = True Then
                FB_NFDropDown.Text = KryptonContextMenuItem3.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem4.Click
        Try
            If FB_NFDropDown.Focused = True Then
                FB_NFDropDown.Text = KryptonContextMenuItem4.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem5.Click
        Try
            If FB_NFDropDown.Focused = True Then
                FB_NFDropDown.Text = KryptonContextMenuItem5.Text
                SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' The seven decimal menu handlers follow the same shape but check FB_DFDropDown and store
    ''' DecimalSetting_FB. Select_Number turns their text into the column index through Val, so an
    ''' item text of "3" selects column 3, and text without a leading number selects column 0.
    ''' </summary>
    Private Sub KryptonContextMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem6.Click
        Try
            If FB_DFDropDown.Focused = True Then
                FB_DFDropDown.Text = KryptonContextMenuItem6.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem7.Click
        Try
            If FB_DFDropDown.Focused = True Then
                FB_DFDropDown.Text = KryptonContextMenuItem7.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem8.Click
        Try
            If FB_DFDropDown.Focused = True Then
                FB_DFDropDown.Text = KryptonContextMenuItem8.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem9.Click
        Try
            If FB_DFDropDown.Focused = True Then
                FB_DFDropDown.Text = KryptonContextMenuItem9.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem10.Click
        Try
            If FB_DFDropDown.Focused = True Then
                FB_DFDropDown.Text = KryptonContextMenuItem10.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem11.Click
        Try
            If FB_DFDropDown.Focused = True Then
                FB_DFDropDown.Text = KryptonContextMenuItem11.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem12.Click
        Try
            If FB_DFDropDown.Focused = True Then
                FB_DFDropDown.Text = KryptonContextMenuItem12.Text
                SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text
            End If
            Select_Number()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub
#End Region
#Region "Form Appearance Menu"
    ''' <summary>
    ''' The appearance menu handlers copy their text into FADropDown without a focus check and leave
    ''' the mapping, storing, saving and applying to Save_Setting.
    ''' </summary>
    Private Sub KryptonContextMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem13.Click
        Try
            FADropDown.Text = KryptonContextMenuItem13.Text
            Save_Setting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem14.Click
        Try
            FADropDown.Text = KryptonContextMenuItem14.Text
            Save_Setting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem15.Click
        Try
            FADropDown.Text = KryptonContextMenuItem15.Text
            Save_Setting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem16.Click
        Try
            FADropDown.Text = KryptonContextMenuItem16.Text
            Save_Setting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem17.Click
        Try
            FADropDown.Text = KryptonContextMenuItem17.Text
            Save_Setting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem20.Click
        Try
            FADropDown.Text = KryptonContextMenuItem20.Text
            Save_Setting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem21.Click
        Try
            FADropDown.Text = KryptonContextMenuItem21.Text
            Save_Setting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub KryptonContextMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem22.Click
        Try
            FADropDown.Text = KryptonContextMenuItem22.Text
            Save_Setting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub
#End Region
#Region "Enable Field Radio Checked Changed"


    ''' <summary>
    ''' Both FB_Q1 handlers change only the in-memory setting and do not call Save, so the value is
    ''' written only when a later handler saves.
    ''' </summary>
    Private Sub FB_CA_Radio_T_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_CA_Radio_T.Click
        Try
            SettingsAccess.GetSettings().FB_Q1 = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    Private Sub FB_CA_Radio_F_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_CA_Radio_F.Click
        Try
            SettingsAccess.GetSettings().FB_Q1 = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Resets the number format to fixed values, stores all three, locks the drop buttons and the
    ''' text box, and saves with FB_Q2 set. The decimal drop button and its label are shown again,
    ''' in case the free-text item had hidden them.
    ''' </summary>
    Private Sub FB_Radio_T_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_Radio_T.Click

        Try
            FB_NFDropDown.Text = ResourceDecoder.DecryptString(708589649)
            SettingsAccess.GetSettings().NumericFormat_FB = FB_NFDropDown.Text
            FB_NFDropDown.Enabled = False

            FB_DFDropDown.Text = ResourceDecoder.DecryptString(708590664)
            SettingsAccess.GetSettings().DecimalSetting_FB = FB_DFDropDown.Text
            FB_DFDropDown.Enabled = False

            ' Assigning a different text raises TextChanged, which saves once before the Save call
            ' below.
            FB_TextBox.Text = ResourceDecoder.DecryptString(708579687)
            SettingsAccess.GetSettings().NumericString_FB = FB_TextBox.Text
            FB_TextBox.Enabled = False
            FB_DFDropDown.Visible = True
            FB_DF_Label.Visible = True
            FB_TextBox.Enabled = False

            SettingsAccess.GetSettings().FB_Q2 = True
            SettingsAccess.GetSettings().Save()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Restores the three stored values into the controls without recomputing them, then applies
    ''' the same free-text visibility rule as Load. Because FB_Radio_T overwrote those stored
    ''' values, clicking this after it shows the fixed values, now editable.
    ''' </summary>
    Private Sub FB_Radio_F_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FB_Radio_F.Click
        Try
            FB_NFDropDown.Text = SettingsAccess.GetSettings().NumericFormat_FB
            FB_NFDropDown.Enabled = True

            FB_DFDropDown.Text = SettingsAccess.GetSettings().DecimalSetting_FB
            FB_DFDropDown.Enabled = True


            FB_TextBox.Text = SettingsAccess.GetSettings().NumericString_FB

            If FB_NFDropDown.Text = ResourceDecoder.DecryptString(708589730) Then
                FB_DFDropDown.Visible = False
                FB_DF_Label.Visible = False
                FB_TextBox.Enabled = True
            Else
                FB_DFDropDown.Visible = True
                FB_DF_Label.Visible = True
                FB_TextBox.Enabled = False
            End If

            SettingsAccess.GetSettings().FB_Q2 = False
            SettingsAccess.GetSettings().Save()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

    ''' <summary>
    ''' Every change to the text box, whether typed or assigned by code, is stored and saved, so
    ''' each keystroke writes the settings.
    ''' </summary>
    Private Sub FB_TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FB_TextBox.TextChanged
        Try
            SettingsAccess.GetSettings().NumericString_FB = FB_TextBox.Text
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

#End Region
#Region "Set Appearance of Form"
    ''' <summary>
    ''' Locks the appearance to Office2010Blue whatever the Word version is, whereas Load picks the
    ''' palette by version when FA_Q1 is set. The settings are saved before the mode is applied.
    ''' </summary>
    Private Sub FA_Radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FA_Radio_T.Click
        Try
            SettingsAccess.GetSettings().FormAppearance = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
            FADropDown.Text = ResourceDecoder.DecryptString(708587330)
            SettingsAccess.GetSettings().FormAppearanceText = FADropDown.Text
            FADropDown.Enabled = False
            SettingsAccess.GetSettings().FA_Q1 = True
            SettingsAccess.GetSettings().Save()
            Me.KryptonManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub
    ''' <summary>
    ''' Unlocks the drop button but keeps the stored palette mode, so the form keeps whatever
    ''' FA_Radio_T or the last Save_Setting stored until a menu item is chosen.
    ''' </summary>
    Private Sub FA_Radio_F_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FA_Radio_F.Click
        Try
            FADropDown.Enabled = True
            SettingsAccess.GetSettings().FA_Q1 = False
            SettingsAccess.GetSettings().Save()
            Me.KryptonManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Opens the same help file and keyword that Load gave HelpProvider1, for users who click the
    ''' label instead of pressing F1.
    ''' </summary>
    Private Sub HelpLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        Try
            Help.ShowHelp(Me, StartUpModule.sProgramDir & ResourceDecoder.DecryptString(708584047) & StartUpModule.myHelpFile, HelpNavigator.Topic, ResourceDecoder.DecryptString(708579659))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceDecoder.DecryptString(708588028))
        End Try
    End Sub

End Class
