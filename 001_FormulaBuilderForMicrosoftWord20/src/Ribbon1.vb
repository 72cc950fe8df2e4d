' Connects the ribbon's buttons to launcher routines defined elsewhere, and keeps three
' numeric-format controls in step with user settings: the format type, the decimal places and the
' format string. On load, saved labels and the saved format string are restored from My.Settings.
' When a selection changes, the new label is saved first, then NumericRibbonMenuUpdate rebuilds
' the format string, and then that string is saved, so the stored string matches the one shown.
' Handlers that read controls or settings wrap their work in Try/Catch and show errors in a
' critical message box instead of letting them escape.
Imports Microsoft.Office.Tools.Ribbon

Public Class Ribbon1

    ''' <summary>
    ''' Clearing the labels leaves each control showing only its selected value. The format string
    ''' box takes its saved text directly rather than rebuilding it, so a hand-typed Custom string
    ''' is kept between sessions.
    ''' </summary>
    Private Sub Ribbon1_Load(ByVal sender As System.Object, ByVal e As RibbonUIEventArgs) Handles MyBase.Load
        Try
            NumericDropDown.Label = ""
            DecimalDropDown.Label = ""
            NumericStringBox.Label = ""
            SelectDropDownItem(FunctionDropDown, My.Settings.MenuFunction)
            SelectDropDownItem(NumericDropDown, My.Settings.NumericFormat_Menu)
            SelectDropDownItem(DecimalDropDown, My.Settings.DecimalSetting_Menu)
            NumericStringBox.Text = My.Settings.NumericString_Menu
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Does a linear search by label, and the first match wins, so duplicate labels always resolve
    ''' to the earliest item. An empty list or a label with no match leaves the current selection
    ''' untouched, for example a saved value that no longer appears in the list.
    ''' </summary>
    Private Sub SelectDropDownItem(ByVal dropDown As RibbonDropDown, ByVal label As String)
        For Each item As RibbonDropDownItem In dropDown.Items
            If item.Label = label Then
                dropDown.SelectedItem = item
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The row of myNumFormatArray comes from the format label and the column from the
    ''' decimal-places label through CInt. For example, "Fixed" with "2" reads myNumFormatArray(1,
    ''' 2). A non-numeric decimal label or a missing selection throws, and the Catch here swallows
    ''' the error, so callers go on with the box text left unchanged.
    ''' </summary>
    Private Sub NumericRibbonMenuUpdate()
        Try
            ' myNumDecArray is always called before any myNumFormatArray lookup below.
            Call myNumDecArray()
            ' Custom hides the decimal choice and opens the box for typing, because the string is
            ' then written by hand rather than looked up.
            If NumericDropDown.SelectedItem.Label = "Custom" Then
                DecimalDropDown.Visible = False
                NumericStringBox.Enabled = True
            Else
                DecimalDropDown.Visible = True
                NumericStringBox.Enabled = False
                ' A format label that matches none of the four cases, and is not Custom, leaves
                ' the box text as it was.
                If NumericDropDown.SelectedItem.Label = "Standard" Then
                    NumericStringBox.Text = myNumFormatArray(0, CInt(DecimalDropDown.SelectedItem.Label))
                ElseIf NumericDropDown.SelectedItem.Label = "Fixed" Then
                    NumericStringBox.Text = myNumFormatArray(1, CInt(DecimalDropDown.SelectedItem.Label))
                ElseIf NumericDropDown.SelectedItem.Label = "Currency $" Then
                    NumericStringBox.Text = myNumFormatArray(2, CInt(DecimalDropDown.SelectedItem.Label))
                ElseIf NumericDropDown.SelectedItem.Label = "Percent" Then
                    NumericStringBox.Text = myNumFormatArray(3, CInt(DecimalDropDown.SelectedItem.Label))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Each ribbon button only delegates to a Launch routine. Several buttons share one routine,
    ''' such as both Help buttons, both Default buttons, both About buttons and both trial-days
    ''' buttons.
    ''' </summary>
    Private Sub wdFormBuild_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFormBuild.Click
        LaunchFormulaBuilderMain()
    End Sub

    Private Sub wdSpecialCopy_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdSpecialCopy.Click
        LaunchSpecialCopy()
    End Sub

    Private Sub wdSpecialPaste_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdSpecialPaste.Click
        LaunchSpecialPaste()
    End Sub

    Private Sub wdCellAddress_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdCellAddress.Click
        LaunchShowCellAddress()
    End Sub

    Private Sub wdFTTmenu1a_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTTmenu1a.Click
        LaunchFormToText()
    End Sub

    Private Sub wdFTTmenu1b_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTTmenu1b.Click
        LaunchFormToTextCell()
    End Sub

    Private Sub wdFTTmenu2_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTTmenu2.Click
        LaunchFormToTextRow()
    End Sub

    Private Sub wdFTTmenu3_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTTmenu3.Click
        LaunchFormToTextCol()
    End Sub

    Private Sub wdFTTmenu4_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTTmenu4.Click
        LaunchFormToTextTable()
    End Sub

    Private Sub wdFTTmenu5_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTTmenu5.Click
        LaunchFormToTextAll()
    End Sub
    Private Sub wdFTWHelp2_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTWHelp2.Click
        LaunchFinancialReportingHelp()
    End Sub

    Private Sub wdFTWAbout_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTWAbout.Click
        LaunchAboutForm()
    End Sub

    Private Sub wdFinTable_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFinTable.Click
        LaunchFinanceTableMain()
    End Sub

    Private Sub wdFTWLink_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTWLink.Click
        LaunchTableLinkForm()
    End Sub

    Private Sub wdInsertLine_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdInsertLine.Click
        LaunchInsertLineAboveTable()
    End Sub

    Private Sub wdDblUnderline_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdDblUnderline.Click
        LaunchDoubleUnderline()
    End Sub

    Private Sub wdInsertLandscapePage_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdInsertLandscapePage.Click
        LaunchInsertLandscapePage()
    End Sub

    ''' <summary>
    ''' Process.Start passes RegNowBuyURL to the shell's default handler. A failure is reported here
    ''' rather than thrown.
    ''' </summary>
    Private Sub BuyItButtonSmall_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles BuyItButtonSmall.Click
        Try
            System.Diagnostics.Process.Start(RegNowBuyURL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub wdNumFormat_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdNumFormat.Click
        LaunchNumericFormatter()
    End Sub

    Private Sub wdFTWDefault_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTWDefault.Click
        LaunchDefaultForm()
    End Sub

    ''' <summary>
    ''' Goes through LaunchBuy, as BuyItButtonSmall2 does, rather than opening RegNowBuyURL directly
    ''' like BuyItButtonSmall.
    ''' </summary>
    Private Sub BuyAEButton_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles BuyAEButton.Click
        LaunchBuy()
    End Sub

    Private Sub QuickSumButton_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles QuickSumButton.Click
        LaunchQuickSum()
    End Sub

    ''' <summary>
    ''' Only the label text is stored, and Ribbon1_Load matches it back to an item.
    ''' </summary>
    Private Sub FunctionDropDown_SelectionChanged(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles FunctionDropDown.SelectionChanged
        Try
            My.Settings.MenuFunction = FunctionDropDown.SelectedItem.Label
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The save, rebuild, save order matters here. NumericRibbonMenuUpdate catches its own errors,
    ''' so the string saved next may be the old text if the rebuild failed, and the visibility
    ''' toggles below still run either way.
    ''' </summary>
    Private Sub NumericDropDown_SelectionChanged(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles NumericDropDown.SelectionChanged
        Try
            My.Settings.NumericFormat_Menu = NumericDropDown.SelectedItem.Label
            Call NumericRibbonMenuUpdate()
            My.Settings.NumericString_Menu = NumericStringBox.Text
            ' Repeats the toggles in NumericRibbonMenuUpdate so the controls match the new format
            ' even when the rebuild failed before reaching them.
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
    ''' Follows the same save, rebuild, save order as a format change. With Custom selected this
    ''' dropdown is hidden, and the rebuild leaves the typed string alone.
    ''' </summary>
    Private Sub DecimalDropDown_SelectionChanged(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles DecimalDropDown.SelectionChanged
        Try
            My.Settings.DecimalSetting_Menu = DecimalDropDown.SelectedItem.Label
            Call NumericRibbonMenuUpdate()
            My.Settings.NumericString_Menu = NumericStringBox.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the box text on each change, so a hand-typed Custom string is kept without any further
    ''' action.
    ''' </summary>
    Private Sub NumericStringBox_TextChanged(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles NumericStringBox.TextChanged
        Try
            My.Settings.NumericString_Menu = NumericStringBox.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shares the delegate-only pattern of the other launch buttons.
    ''' </summary>
    Private Sub wdFRmenu_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFRmenu.Click
        LaunchFormulaRecalc()
    End Sub

    ''' <summary>
    ''' Calls CellBorderSingleUnderline directly rather than a Launch routine, as
    ''' ClearUnderlineButton_Click does with CellBorderClearUnderline.
    ''' </summary>
    Private Sub SingleUnderlineButton_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles SingleUnderlineButton.Click
        CellBorderSingleUnderline()
    End Sub

    Private Sub wdFTWHelp3_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTWHelp3.Click
        LaunchFinancialReportingHelp()
    End Sub

    Private Sub wdFTWDefault2_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTWDefault2.Click
        LaunchDefaultForm()
    End Sub

    Private Sub wdFTWAbout2_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles wdFTWAbout2.Click
        LaunchAboutForm()
    End Sub

    Private Sub ClearUnderlineButton_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles ClearUnderlineButton.Click
        CellBorderClearUnderline()
    End Sub

    Private Sub TrialDaysButton_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles TrialDaysButton.Click
        LaunchTrialDays()
    End Sub

    ''' <summary>
    ''' Opens the registration-code routine. Together with the trial-days and buy buttons, these are
    ''' the licensing entry points on the ribbon.
    ''' </summary>
    Private Sub RegCodeButton_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles RegCodeButton.Click
        LaunchRegCode()
    End Sub

    Private Sub TrialDaysButton2_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles TrialDaysButton2.Click
        LaunchTrialDays()
    End Sub

    ''' <summary>
    ''' Delegates to LaunchViewFormulaWindow, like the other launch buttons.
    ''' </summary>
    Private Sub ViewFormulaButton_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles ViewFormulaButton.Click
        LaunchViewFormulaWindow()
    End Sub

    ''' <summary>
    ''' Uses the same LaunchBuy route as BuyAEButton, unlike BuyItButtonSmall, which opens the URL
    ''' itself.
    ''' </summary>
    Private Sub BuyItButtonSmall2_Click(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs) Handles BuyItButtonSmall2.Click
        LaunchBuy()
    End Sub
End Class
