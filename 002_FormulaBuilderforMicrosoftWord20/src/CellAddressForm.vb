''' <summary>
''' Stays on top of Word. Nearly every mouse event calls Activate on the host so Word gets focus
''' back. The host reference is taken once, when the form is built.
''' </summary>
Public Class CellAddressForm

    'Host Word application
    Dim ah As Microsoft.Office.Interop.Word.Application = AddInAccessor.GetAddIn().Application

    ''' <summary>
    ''' Cell Address form closing process.  Release the global reference to this form.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CellAddressForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' If clearing the reference fails, the error is shown and the form still closes.
        Try
            'Unload ownership
            myFormLibrary.myCellAddressForm = Nothing

        Catch ex As Exception

            'Display the Error
            MessageBox.Show(ex.Message, hostInfo.hostCaption + " - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Prepare the Cell Address table form upon load and display.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CellAddressForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Registers this instance in the shared library. FormClosed clears it again.
        Try
            'Set Ownership
            myFormLibrary.myCellAddressForm = Me

            'Set the Icon
            Me.Icon = Resources2.GetIcon()

            'Set the form current desk top location
            Me.DesktopLocation = New Point(300, 300)

            'Is there a selection in the active document?  Catch exceptional events.
            If ah.Selection.Range.Information(Microsoft.Office.Interop.Word.WdInformation.wdWithInTable) = False Then

                ' Screen updating is never turned off on this path. Both fields show the same
                ' not-in-table text.
                TableNameTextBox.Text = Common.CellNotInTable
                CellAddressTextBox.Text = Common.CellNotInTable

            Else

                'Turn off screen updating
                ah.ScreenUpdating = False

                'Is there only one cell selected?  If yes, collect table name and cell address data.
                If ah.Selection.Cells.Count = 1 Then

                    ' The shared FormulaInserter fields are read only after these two calls, so
                    ' keep the calls first.
                    FormulaInserter.CaptureSingleCell()
                    FormulaInserter.UpdateBookmarkDialogBoxFields()

                    CellAddressTextBox.Text = FormulaInserter._formulaReference
                    ' One past the text length, so the caret sits after the last character of the
                    ' reference.
                    CellAddressTextBox.SelectionStart = Len(FormulaInserter._formulaReference) + 1

                    ' _isBusy and _statusText are used once and then cleared, so a later refresh
                    ' cannot show an old table name. If the flag is not set, the table name field
                    ' gets the not-in-table text even though one cell is selected.
                    If FormulaInserter._isBusy = True Then

                        TableNameTextBox.Text = FormulaInserter._statusText
                        FormulaInserter._statusText = Nothing
                        FormulaInserter._isBusy = False

                    Else

                        TableNameTextBox.Text = Common.CellNotInTable

                    End If

                Else

                    'More than one cell, formula cannot be created properly
                    CellAddressTextBox.Text = Common.MultipleCells
                    ' With several cells selected, no table name is shown either.
                    TableNameTextBox.Text = Common.CellNotInTable

                End If

            End If

            'Implement the Help Provider
            HelpProvider1.HelpNamespace = LicenseModule.InstallPath & Common.HelpPerspective & LicenseModule.KeyPath
            ' F1 on the form opens the topic given by the keyword in the help file built above.
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            HelpProvider1.SetHelpKeyword(Me, Common.HelpDialogBox3)

            'Turn on screen updating
            ah.ScreenUpdating = True

        Catch ex As Exception

            'Display the Error
            MessageBox.Show(ex.Message, hostInfo.hostCaption + " - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            'Turn on screen updating
            ah.ScreenUpdating = True

        End Try

        '********************************************************************************************
        'ActiveX Form re-activation after calls to Word Application for Fluent Control Compatibility
        'Word MUST be reactivated in the Event below or Word will hang.
        'Reference the Common Module for more details concerning this issue.

        Try
            'Set the form appearance to the user selected, current value
            Me.KryptonManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance

            'Activate Host Application in case the KryptonManager.GlobalPaletteMode took focus causing a Word error.
            ah.Activate()

        Catch ex As Exception

            'Turn on screen updating
            ah.ScreenUpdating = True

            'Display the Error
            MessageBox.Show(ex.Message, hostInfo.hostCaption + " - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Use a refresh button to forcefully populate the cell address and table name fields.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click

        ' When the selection is outside a table, both fields show the not-in-table text.
        Try
            'Is there a selection in the active document?  Catch exceptional events.
            If ah.Selection.Information(Microsoft.Office.Interop.Word.WdInformation.wdWithInTable) = True Then

                'Is there only one cell selected?  If yes, collect table name and cell address data.
                If ah.Selection.Cells.Count = 1 Then

                    'Turn off screen updating
                    ah.ScreenUpdating = False

                    ' Screen updating is off from here. The Catch turns it back on, so an
                    ' exception does not leave Word without redrawing.
                    FormulaInserter.CaptureSingleCell()

                    CellAddressTextBox.Text = FormulaInserter._formulaReference

                    ' Must run before the _isBusy check below, which reads its result.
                    FormulaInserter.UpdateBookmarkDialogBoxFields()

                    ' Same one-time use of _isBusy and _statusText as in Load: read, then reset.
                    If FormulaInserter._isBusy = True Then

                        TableNameTextBox.Text = FormulaInserter._statusText
                        FormulaInserter._statusText = Nothing
                        FormulaInserter._isBusy = False

                    Else

                        TableNameTextBox.Text = Common.CellNotInTable

                    End If

                    ' Placed after both fields are filled, so the caret ends after the last
                    ' character of the reference.
                    CellAddressTextBox.SelectionStart = Len(FormulaInserter._formulaReference) + 1

                Else

                    'More than one cell, formula cannot be created properly
                    CellAddressTextBox.Text = Common.MultipleCells
                    ' Same as Load: several cells give the multiple-cells text and no table name.
                    TableNameTextBox.Text = Common.CellNotInTable

                End If

            Else

                TableNameTextBox.Text = Common.CellNotInTable
                CellAddressTextBox.Text = Common.CellNotInTable

            End If

            'Turn on screen updating
            ah.ScreenUpdating = True

            '********************************************************************************************
            'ActiveX Form re-activation after calls to Word Application for Fluent Control Compatibility
            'Word MUST be reactivated in the Event below or Word will hang.
            'Reference the Common Module for more details concerning this issue.

            'Activate Host Application in case some other application got the focus during processing
            ah.Activate()

        Catch ex As Exception

            'Display the Error
            MessageBox.Show(ex.Message, hostInfo.hostCaption + " - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            'Turn on screen updating
            ah.ScreenUpdating = True

        End Try

    End Sub

    '********************************************************************************************
    'ActiveX Form re-activation after calls to Word Application for Fluent Control Compatibility
    'Word MUST be reactivated in the Event below or Word will hang.
    'Reference the Common Module for more details concerning this issue.

    Private Sub CellAddressForm_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    ''' <summary>
    ''' The panel fills the form, so the form's own mouse events rarely fire. The panel needs its
    ''' own handlers.
    ''' </summary>
    Private Sub KryptonPanel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonPanel.MouseEnter

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    ''' <summary>
    ''' Despite its name, this handles the panel's hover, not the form's.
    ''' </summary>
    Private Sub CellAddressForm_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonPanel.MouseHover

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    ''' <summary>
    ''' Despite its name, this handles this form's MouseLeave.
    ''' </summary>
    Private Sub Form1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    Private Sub KryptonPanel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonPanel.MouseLeave

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    Private Sub CellAddressForm_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    Private Sub CellAddressForm_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs)

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    Private Sub CellAddressTextBox_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    Private Sub CellAddressTextBox_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    ''' <summary>
    ''' The text box lies over the panel, so it needs its own handlers to hand focus back to Word.
    ''' </summary>
    Private Sub TableNameTextBox_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableNameTextBox.MouseEnter

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    Private Sub TableNameTextBox_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableNameTextBox.MouseHover

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub

    Private Sub TableNameTextBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableNameTextBox.MouseLeave

        'Activate Host Application in case some other application got the focus during processing
        ah.Activate()

    End Sub
End Class
