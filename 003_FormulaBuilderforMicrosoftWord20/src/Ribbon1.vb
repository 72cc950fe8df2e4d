' Ribbon handlers for a Word add-in that remember their settings and pass most work to other
' modules. Button clicks go straight to MenuAction or OtherMacros. Three number-format controls (a
' format drop-down, a decimal-places drop-down and a format-string box) are restored from
' My.Settings on load. Each change to them is written back to My.Settings. When the format or
' decimal choice changes, NumericFormat rebuilds the format string from
' OtherMacros.myNumFormatArray. The handlers then store that result so the saved string always
' matches the last computed or typed value.
Imports Microsoft.Office.Tools.Ribbon

Public Class Ribbon1

    ''' <summary>
    ''' Restores the ribbon to the last saved state. Each drop-down is matched by item label against
    ''' its stored setting, and a setting that matches no item leaves the default selection.
    ''' Everything sits in one Try, so an exception in any step shows a message box and skips the
    ''' steps after it.
    ''' </summary>
    Private Sub Ribbon1_Load(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonUIEventArgs) Handles MyBase.Load
        Try

            ' Labels are cleared so only the selected item or text shows beside these controls.
            NumericDropDown.Label = ""
            DecimalDropDown.Label = ""
            NumericStringBox.Label = ""
            SelectDropDownItem(FunctionDropDown, My.Settings.MenuFunction)
            SelectDropDownItem(NumericDropDown, My.Settings.NumericFormat_Menu)

            SelectDropDownItem(DecimalDropDown, My.Settings.DecimalSetting_Menu)

            ' The string is restored as saved rather than rebuilt through NumericFormat, so a
            ' Custom string the user typed earlier comes back unchanged.
            NumericStringBox.Text = My.Settings.NumericString_Menu
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Selects the item whose label equals the given label. Leaves the selection as it is if no
    ''' item matches.
    ''' </summary>
    Private Sub SelectDropDownItem(ByVal dropDown As RibbonDropDown, ByVal label As String)
        ' Stops at the first item whose label matches, so duplicate labels always resolve to the
        ' earliest one.
        For Each item As RibbonDropDownItem In dropDown.Items
            If item.Label = label Then
                dropDown.SelectedItem = item
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the format string from the chosen format and decimal count and toggles which control
    ''' the user can edit. Any failure is caught here and shown, so callers carry on after it.
    ''' </summary>
    Private Sub NumericFormat()
        Try
            ' Runs on every call, before any read of myNumFormatArray below.
            OtherMacros.myNumDecArray()


            ' If SelectedItem is Nothing this throws NullReferenceException, which the Catch turns
            ' into a message box before anything changes.
            If NumericDropDown.SelectedItem.Label = "Custom" Then
                ' Custom means the user types the string, so decimal places no longer apply and
                ' the text box becomes editable.
                DecimalDropDown.Visible = False
                NumericStringBox.Enabled = True
            Else
                DecimalDropDown.Visible = True
                NumericStringBox.Enabled = False
                ' The format label picks the row and the decimal label picks the column. For
                ' example, "Fixed" with decimals "2" reads myNumFormatArray(1, 2). A decimal label
                ' that CInt cannot convert raises an exception that the Catch shows.
                If NumericDropDown.SelectedItem.Label = "Standard" Then
                    NumericStringBox.Text = OtherMacros.myNumFormatArray(0, CInt(DecimalDropDown.SelectedItem.Label))
                ElseIf NumericDropDown.SelectedItem.Label = "Fixed" Then
                    NumericStringBox.Text = OtherMacros.myNumFormatArray(1, CInt(DecimalDropDown.SelectedItem.Label))
                ElseIf NumericDropDown.SelectedItem.Label = "Currency $" Then
                    NumericStringBox.Text = OtherMacros.myNumFormatArray(2, CInt(DecimalDropDown.SelectedItem.Label))
                ElseIf NumericDropDown.SelectedItem.Label = "Percent" Then
                    ' A label matching none of the four branches leaves the text as it was,
                    ' although the visibility changes above still apply.
                    NumericStringBox.Text = OtherMacros.myNumFormatArray(3, CInt(DecimalDropDown.SelectedItem.Label))
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Each click handler from here on delegates to one launcher, so these handlers contain no
    ''' logic of their own.
    ''' </summary>
    Private Sub wdFormBuild_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFormBuild.Click
        MenuAction.LaunchFormulaBuilderMain()
    End Sub

    Private Sub wdSpecialCopy_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdSpecialCopy.Click

        MenuAction.LaunchSpecialCopy()
    End Sub

    Private Sub wdSpecialPaste_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdSpecialPaste.Click
        MenuAction.LaunchSpecialPaste()
    End Sub

    Private Sub wdCellAddress_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdCellAddress.Click
        MenuAction.LaunchShowCellAddress()

    End Sub

    Private Sub wdFTTmenu1a_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTTmenu1a.Click
        MenuAction.LaunchFormToText()
    End Sub

    Private Sub wdFTTmenu1b_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTTmenu1b.Click
        MenuAction.LaunchFormToTextCell()
    End Sub

    Private Sub wdFTTmenu2_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTTmenu2.Click
        MenuAction.LaunchFormToTextRow()
    End Sub

    Private Sub wdFTTmenu3_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTTmenu3.Click
        MenuAction.LaunchFormToTextCol()
    End Sub

    Private Sub wdFTTmenu4_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTTmenu4.Click
        MenuAction.LaunchFormToTextTable()
    End Sub

    Private Sub wdFTTmenu5_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTTmenu5.Click
        MenuAction.LaunchFormToTextAll()
    End Sub

    Private Sub wdFTWHelp2_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTWHelp2.Click
        MenuAction.LaunchFinancialReportingHelp()
    End Sub

    Private Sub wdFTWAbout_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTWAbout.Click
        MenuAction.LaunchAboutForm()
    End Sub

    Private Sub wdFinTable_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFinTable.Click
        MenuAction.LaunchFinanceTableMain()
    End Sub

    Private Sub wdFTWLink_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTWLink.Click
        MenuAction.LaunchTableLinkForm()
    End Sub

    Private Sub wdInsertLine_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdInsertLine.Click
        MenuAction.LaunchInsertLineAboveTable()
    End Sub

    Private Sub wdDblUnderline_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdDblUnderline.Click
        MenuAction.LaunchDoubleUnderline()
    End Sub

    Private Sub wdInsertLandscapePage_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdInsertLandscapePage.Click
        MenuAction.LaunchInsertLandscapePage()
    End Sub

    ''' <summary>
    ''' Unlike BuyAEButton and BuyItButtonSmall2, which call MenuAction.LaunchBuy, this button
    ''' starts a process directly on the value of OtherMacros.RegNowBuyURL. A failure to start is
    ''' shown rather than thrown.
    ''' </summary>
    Private Sub BuyItButtonSmall_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles BuyItButtonSmall.Click
        Try
            System.Diagnostics.Process.Start(OtherMacros.RegNowBuyURL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub wdNumFormat_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdNumFormat.Click
        MenuAction.LaunchNumericFormatter()
    End Sub

    Private Sub wdFTWDefault_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTWDefault.Click
        MenuAction.LaunchDefaultForm()
    End Sub

    Private Sub BuyAEButton_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles BuyAEButton.Click
        MenuAction.LaunchBuy()
    End Sub

    Private Sub QuickSumButton_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles QuickSumButton.Click
        MenuAction.LaunchQuickSum()
    End Sub


    ''' <summary>
    ''' Stores only the label, because Ribbon1_Load selects the item again by matching this label.
    ''' </summary>
    Private Sub FunctionDropDown_SelectionChanged(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles FunctionDropDown.SelectionChanged
        Try
            My.Settings.MenuFunction = FunctionDropDown.SelectedItem.Label


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' The order matters here: the label is saved, then the string is rebuilt, then the resulting
    ''' text is saved. Saving the text before NumericFormat would store the string from the previous
    ''' format.
    ''' </summary>
    Private Sub NumericDropDown_SelectionChanged(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles NumericDropDown.SelectionChanged

        Try
            My.Settings.NumericFormat_Menu = NumericDropDown.SelectedItem.Label

            NumericFormat()

            ' In Custom mode NumericFormat leaves the text untouched, so this keeps whatever
            ' string the box already held.
            My.Settings.NumericString_Menu = NumericStringBox.Text
            ' NumericFormat catches its own errors, so this toggle still runs after a failure
            ' there. It sets the same state NumericFormat would set.
            If NumericDropDown.SelectedItem.Label = "Custom" Then
                NumericStringBox.Enabled = True
                DecimalDropDown.Visible = False
            Else
                NumericStringBox.Enabled = False

                DecimalDropDown.Visible = True

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same save, rebuild, save order as the format drop-down, so a new decimal count is
    ''' reflected in the stored format string.
    ''' </summary>
    Private Sub DecimalDropDown_SelectionChanged(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles DecimalDropDown.SelectionChanged
        Try
            My.Settings.DecimalSetting_Menu = DecimalDropDown.SelectedItem.Label

            NumericFormat()
            My.Settings.NumericString_Menu = NumericStringBox.Text

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Persists every edit to the format string, which is how a typed Custom string survives to the
    ''' next load.
    ''' </summary>
    Private Sub NumericStringBox_TextChanged(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles NumericStringBox.TextChanged
        Try

            My.Settings.NumericString_Menu = NumericStringBox.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub wdFRmenu_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFRmenu.Click
        MenuAction.LaunchFormulaRecalc()
    End Sub

    ''' <summary>
    ''' The underline buttons call OtherMacros directly instead of going through MenuAction.
    ''' </summary>
    Private Sub SingleUnderlineButton_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles SingleUnderlineButton.Click
        OtherMacros.CellBorderSingleUnderline()
    End Sub

    Private Sub ClearUnderlineButton_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles ClearUnderlineButton.Click
        OtherMacros.CellBorderClearUnderline()
    End Sub

    Private Sub RegCodeButton_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles RegCodeButton.Click
        MenuAction.LaunchRegCode()
    End Sub

    Private Sub TrialDaysButton_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles TrialDaysButton.Click
        MenuAction.LaunchTrialDays()
    End Sub

    Private Sub ViewFormulaButton_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles ViewFormulaButton.Click
        MenuAction.LaunchViewFormulaWindow()
    End Sub

    ''' <summary>
    ''' Several of the handlers below duplicate earlier buttons and call the same launchers, for
    ''' example the help, default, about and trial-days actions. Changing one of those launchers
    ''' changes both buttons.
    ''' </summary>
    Private Sub wdFTWHelp3_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTWHelp3.Click
        MenuAction.LaunchFinancialReportingHelp()
    End Sub

    Private Sub wdFTWDefault2_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTWDefault2.Click
        MenuAction.LaunchDefaultForm()
    End Sub

    Private Sub wdFTWAbout2_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles wdFTWAbout2.Click
        MenuAction.LaunchAboutForm()
    End Sub

    Private Sub TrialDaysButton2_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles TrialDaysButton2.Click
        MenuAction.LaunchTrialDays()
    End Sub

    ''' <summary>
    ''' Calls the same purchase launcher as BuyAEButton, not the direct process start that
    ''' BuyItButtonSmall uses.
    ''' </summary>
    Private Sub BuyItButtonSmall2_Click(ByVal sender As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles BuyItButtonSmall2.Click
        MenuAction.LaunchBuy()
    End Sub
End Class
