' Routes the add-in's menu commands to dialogs, forms and procedures in other modules, and most
' handlers report an exception in a message box and switch Word's screen updating back on. The
' LaunchFormToText group first widens the Word selection to a cell, row, column, table or the
' whole story. It then asks a yes/no question, runs FieldState.rdSelToTextProc with screen
' updating off, and reselects the range saved at the start. Form launchers read the shared
' _reuseOpenForms flag: when it is False they create a new form, and when True they restore the
' form held in myFormLibrary or show an information message instead. Around each message box the
' same flag decides whether TopMost on myFormLibrary.FRTActiveForm is lowered and raised again, so
' the prompt is not hidden behind that form.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word


Public Module MenuAction

    ''' <summary>
    ''' Read once, when the module is first used, so every method here works on the same Word
    ''' Application object taken from the add-in.
    ''' </summary>
    Private myApplication As Word.Application = AddInAccessor.GetAddIn().Application
    ''' <summary>
    ''' Defaults to False. When True, launchers reuse forms held in myFormLibrary instead of
    ''' creating new ones, and they toggle TopMost on myFormLibrary.FRTActiveForm around message
    ''' boxes. That requires FRTActiveForm to be set, otherwise the resulting exception reaches the
    ''' method's Catch.
    ''' </summary>
    Friend _reuseOpenForms As Boolean
    Friend _statusText As String
    Friend _mainForm As System.Windows.Forms.Form = Nothing

    ''' <summary>
    ''' The only variant that does not require the selection to be in a table; it works on whatever
    ''' is selected.
    ''' </summary>
    Public Sub LaunchFormToText()
        Try
            Dim preFormatRange As Word.Range
            ' Saved before anything can move the selection, so the user's original selection can
            ' be put back after rdSelToTextProc has run.
            preFormatRange = myApplication.Selection.Range

            ' TopMost is lowered so the question box can appear above that form, and it is raised
            ' again right after the answer.
            If _reuseOpenForms = True Then
                myFormLibrary.FRTActiveForm.TopMost = False
            End If

            Dim response1 As DialogResult = MessageBox.Show(ResourceDecoder.DecryptString(708604133), ResourceDecoder.DecryptString(708585161), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If _reuseOpenForms = True Then
                myFormLibrary.FRTActiveForm.TopMost = True
            End If

            ' On No nothing has been changed yet, because the selection has not been moved at this
            ' point, so there is nothing to restore.
            If response1 = DialogResult.No Then
                Exit Sub
            End If

            ' Screen updating stays off while the conversion runs; every Catch in this module
            ' turns it back on, because an exception can occur after this line.
            myApplication.Application.ScreenUpdating = False

            ' AndAlso ensures Cells is only read when the selection is inside a table. A
            ' single-cell selection, such as a plain caret in a cell (Count = 1), is widened to
            ' the whole cell; selections spanning several cells are left as they are.
            If myApplication.Selection.Information(WdInformation.wdWithInTable) = True _
            AndAlso myApplication.Selection.Range.Cells.Count = 1 Then
                myApplication.Selection.Range.Cells(1).Select()
            End If

            FieldState.rdSelToTextProc()
            ' Restores the selection captured at the start, so the caret or highlight ends where
            ' the user had it.
            preFormatRange.Select()
            myApplication.Application.ScreenUpdating = True

        Catch ex As System.Exception
            ' Error path: shows the exception text under a decoded title and re-enables screen
            ' updating, which may still be off if the failure came from rdSelToTextProc.
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Requires a table: outside one, TableState.ShowNotInTableMessage is shown and the method
    ''' leaves before touching the selection.
    ''' </summary>
    Public Sub LaunchFormToTextCell()
        Try
            Dim preFormatRange As Word.Range
            preFormatRange = myApplication.Selection.Range
            If myApplication.Selection.Information(WdInformation.wdWithInTable) = False Then
                TableState.ShowNotInTableMessage()
                Exit Sub
            Else
                ' Narrows the selection to its first cell, so for a multi-cell selection only that
                ' first cell is processed.
                myApplication.Selection.Cells(1).Select()

                If _reuseOpenForms = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                Dim response1 As DialogResult = MessageBox.Show(ResourceDecoder.DecryptString(708604133), ResourceDecoder.DecryptString(708585161), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If _reuseOpenForms = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If

                If response1 = DialogResult.No Then
                    ' The selection was already moved to the cell above, so declining must
                    ' reselect the original range before leaving.
                    preFormatRange.Select()
                    Exit Sub
                End If
            End If

            myApplication.Application.ScreenUpdating = False
            FieldState.rdSelToTextProc()
            preFormatRange.Select()
            myApplication.Application.ScreenUpdating = True

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the cell variant, but the selection is widened to the table row that contains
    ''' it.
    ''' </summary>
    Public Sub LaunchFormToTextRow()
        Try
            Dim preFormatRange As Word.Range
            preFormatRange = myApplication.Selection.Range

            If myApplication.Selection.Information(WdInformation.wdWithInTable) = False Then
                TableState.ShowNotInTableMessage()
                Exit Sub
            Else
                myApplication.Selection.SelectRow()

                If _reuseOpenForms = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                Dim response1 As DialogResult = MessageBox.Show(ResourceDecoder.DecryptString(708604133), ResourceDecoder.DecryptString(708585161), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If _reuseOpenForms = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If

                If response1 = DialogResult.No Then
                    preFormatRange.Select()
                    Exit Sub
                End If
                ' Conversion sits inside the Else branch here; the effect matches the cell
                ' variant, because the If branch has already exited.
                myApplication.Application.ScreenUpdating = False
                FieldState.rdSelToTextProc()
                preFormatRange.Select()
                myApplication.Application.ScreenUpdating = True

            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the row variant, widening the selection to the table column instead.
    ''' </summary>
    Public Sub LaunchFormToTextCol()
        Try
            Dim preFormatRange As Word.Range
            preFormatRange = myApplication.Selection.Range

            If myApplication.Selection.Information(WdInformation.wdWithInTable) = False Then
                TableState.ShowNotInTableMessage()
                Exit Sub
            Else
                myApplication.Selection.SelectColumn()

                If _reuseOpenForms = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                Dim response1 As DialogResult = MessageBox.Show(ResourceDecoder.DecryptString(708604133), ResourceDecoder.DecryptString(708585161), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If _reuseOpenForms = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If
                If response1 = DialogResult.No Then
                    preFormatRange.Select()
                    Exit Sub
                End If
                myApplication.Application.ScreenUpdating = False
                FieldState.rdSelToTextProc()
                preFormatRange.Select()
                myApplication.Application.ScreenUpdating = True

            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Widens to the whole first table of the selection, and its question uses a different resource
    ''' id than the cell, row and column prompts.
    ''' </summary>
    Public Sub LaunchFormToTextTable()
        Try
            Dim preFormatRange As Word.Range
            preFormatRange = myApplication.Selection.Range

            If myApplication.Selection.Information(WdInformation.wdWithInTable) = False Then
                TableState.ShowNotInTableMessage()
                Exit Sub
            Else
                myApplication.Selection.Tables(1).Select()

                If _reuseOpenForms = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                Dim response1 As DialogResult = MessageBox.Show(ResourceDecoder.DecryptString(708604071), ResourceDecoder.DecryptString(708585161), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If _reuseOpenForms = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If
                If response1 = DialogResult.No Then
                    preFormatRange.Select()
                    Exit Sub
                End If

                myApplication.Application.ScreenUpdating = False
                FieldState.rdSelToTextProc()
                preFormatRange.Select()
                myApplication.Application.ScreenUpdating = True
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Has no table check: WholeStory selects the entire current story before asking, with yet
    ''' another prompt resource.
    ''' </summary>
    Public Sub LaunchFormToTextAll()
        Try

            Dim preFormatRange As Word.Range
            preFormatRange = myApplication.Selection.Range
            myApplication.Selection.WholeStory()

            If _reuseOpenForms = True Then
                myFormLibrary.FRTActiveForm.TopMost = False
            End If

            Dim response1 As DialogResult = MessageBox.Show(ResourceDecoder.DecryptString(708604004), ResourceDecoder.DecryptString(708585161), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If _reuseOpenForms = True Then
                myFormLibrary.FRTActiveForm.TopMost = True
            End If

            If response1 = DialogResult.No Then
                preFormatRange.Select()
                Exit Sub
            End If

            myApplication.Application.ScreenUpdating = False
            FieldState.rdSelToTextProc()
            preFormatRange.Select()
            ' Reaches screen updating through Selection.Application, which is the same Application
            ' object as in the other variants.
            myApplication.Selection.Application.ScreenUpdating = True

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the recalculation form closes. On an exception only screen updating
    ''' is restored and no message is shown.
    ''' </summary>
    Public Sub LaunchFormulaRecalc()
        Try
            Dim f As New RecalcForm
            f.ShowDialog()

        Catch ex As System.Exception
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The copy and paste commands below delegate entirely to TableState and add only the shared
    ''' error report.
    ''' </summary>
    Public Sub LaunchSpecialCopy()
        Try
            TableState.CpyMain()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True

        End Try
    End Sub

    Public Sub LaunchSpecialPaste()
        Try
            TableState.PstMain()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens, through the shell, a path built from LicenseModule.InstallPath, a decoded resource
    ''' and LicenseModule.KeyPath, concatenated in that order.
    ''' </summary>
    Public Sub LaunchFinancialReportingHelp()
        Try
            Process.Start(LicenseModule.InstallPath & ResourceDecoder.DecryptString(708584047) & LicenseModule.KeyPath)

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The next handlers, down to InsertLandscapeBreak, are thin wrappers around TableFormulaModule
    ''' that add only the shared error report.
    ''' </summary>
    Public Sub LaunchInsertLineAboveTable()
        Try
            TableFormulaModule.InsertLineAboveTable()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    Public Sub LaunchDoubleUnderline()
        Try
            TableFormulaModule.ApplyDoubleBorders()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    Public Sub LaunchSingleUnderline()
        Try
            TableFormulaModule.ApplySingleBorders()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    Public Sub LaunchClearUnderline()
        Try
            TableFormulaModule.ClearBorders()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    Public Sub LaunchInsertLandscapePage()
        Try
            TableFormulaModule.InsertLandscapeBreak()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The form is constructed outside the Try, so an exception from its constructor escapes to the
    ''' caller; only errors from Show are caught.
    ''' </summary>
    Public Sub LaunchAboutForm()
        Dim fm As New AboutForm
        Try
            fm.Show()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Without reuse, a new FormulaBuilderForm opens on every call, and the caret is then moved to
    ''' the end of the formula text. The lines after Show read myFormLibrary members, so the new
    ''' form must have set them by then.
    ''' </summary>
    Public Sub LaunchFormulaBuilderMain()
        Try
            If _reuseOpenForms = False Then
                Dim fb As New FormulaBuilderForm
                fb.Show()

                Dim myLength As Integer

                ' Len returns 0 for an empty or Nothing text, so lastPos is at least 1.
                myLength = Len(myFormLibrary.myFBFormulaWindow.Text)

                Dim lastPos As Integer

                ' For a six-character formula such as =A1+B2, lastPos is 7, one beyond the last
                ' character index.
                lastPos = myLength + 1

                ' The form is focused first and then the formula window inside it, so keyboard
                ' input goes to that window when the caret position is set.
                myFormLibrary.myFormulaBuilderForm.Focus()
                myFormLibrary.myFBFormulaWindow.Focus()
                myFormLibrary.myFBFormulaWindow.SelectionStart = lastPos
            Else
                ' With reuse on, an existing builder form is restored from minimized and its caret
                ' is placed exactly as above; no second instance is created.
                If Not myFormLibrary.myFormulaBuilderForm Is Nothing Then
                    myFormLibrary.myFormulaBuilderForm.WindowState = FormWindowState.Normal

                    Dim myLength As Integer

                    myLength = Len(myFormLibrary.myFBFormulaWindow.Text)

                    Dim lastPos As Integer

                    lastPos = myLength + 1

                    myFormLibrary.myFormulaBuilderForm.Focus()
                    myFormLibrary.myFBFormulaWindow.Focus()
                    myFormLibrary.myFBFormulaWindow.SelectionStart = lastPos

                Else

                    ' No builder form exists, so an information message is shown instead.
                    ' FRTActiveForm is lowered so the box is visible, then set to Normal and
                    ' raised again.
                    myFormLibrary.FRTActiveForm.TopMost = False

                    Dim myFBMessage4 As String
                    myFBMessage4 = ResourceDecoder.DecryptString(708603948)
                    Dim myFBTitle4 As String
                    myFBTitle4 = ResourceDecoder.DecryptString(708585161)
                    MessageBox.Show(myFBMessage4, myFBTitle4, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal

                    myFormLibrary.FRTActiveForm.TopMost = True

                End If
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True


        End Try
    End Sub

    ''' <summary>
    ''' Ignores _reuseOpenForms: an open cell-address form is restored and focused, and one is
    ''' created only when none is held.
    ''' </summary>
    Public Sub LaunchShowCellAddress()
        Try
            If Not myFormLibrary.myCellAddressForm Is Nothing Then
                myFormLibrary.myCellAddressForm.WindowState = FormWindowState.Normal
                myFormLibrary.myCellAddressForm.Focus()

            Else
                Dim fn As New CellAddressForm
                fn.Show()

            End If

            ' Activates Word after the non-modal form appears, so focus returns to the document
            ' while the form stays open.
            myApplication.Activate()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Follows the builder pattern without the caret handling: create when reuse is off, otherwise
    ''' restore and focus the held form or show the information message.
    ''' </summary>
    Public Sub LaunchFinanceTableMain()
        Try
            If _reuseOpenForms = False Then
                Dim ft As New FinancialTablesForm
                ft.Show()
            Else
                If Not myFormLibrary.myFinancialTablesForm Is Nothing Then
                    myFormLibrary.myFinancialTablesForm.WindowState = FormWindowState.Normal
                    myFormLibrary.myFinancialTablesForm.Focus()

                Else
                    myFormLibrary.FRTActiveForm.TopMost = False

                    Dim myFTMessage As String
                    myFTMessage = ResourceDecoder.DecryptString(708603948)
                    Dim myFTTitle As String
                    myFTTitle = ResourceDecoder.DecryptString(708585161)
                    MessageBox.Show(myFTMessage, myFTTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.TopMost = True
                    ' Here the window state is set after TopMost is raised, the reverse of the
                    ' order used in the builder branch.
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal

                End If

            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' When reuse is on, an existing link form is only restored from minimized; unlike the sibling
    ''' launchers it is not given focus.
    ''' </summary>
    Public Sub LaunchTableLinkForm()
        Try
            If _reuseOpenForms = False Then
                Dim tv As New TableLinkForm
                tv.Show()
            Else
                If Not myFormLibrary.myTableLinkForm Is Nothing Then
                    myFormLibrary.myTableLinkForm.WindowState = FormWindowState.Normal

                Else
                    myFormLibrary.FRTActiveForm.TopMost = False

                    Dim myFTMessage As String
                    myFTMessage = ResourceDecoder.DecryptString(708603948)
                    Dim myFTTitle As String
                    myFTTitle = ResourceDecoder.DecryptString(708585161)
                    MessageBox.Show(myFTMessage, myFTTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.TopMost = True
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal

                End If

            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Same create-or-restore pattern as the finance tables launcher, applied to the numeric format
    ''' form.
    ''' </summary>
    Public Sub LaunchNumericFormatter()
        Try
            If _reuseOpenForms = False Then
                Dim nf As New NumericFormatForm
                nf.Show()
            Else
                If Not myFormLibrary.myNumericFormatForm Is Nothing Then
                    myFormLibrary.myNumericFormatForm.WindowState = FormWindowState.Normal
                    myFormLibrary.myNumericFormatForm.Focus()

                Else
                    myFormLibrary.FRTActiveForm.TopMost = False

                    Dim myFTMessage As String
                    myFTMessage = ResourceDecoder.DecryptString(708603948)
                    Dim myFTTitle As String
                    myFTTitle = ResourceDecoder.DecryptString(708585161)
                    MessageBox.Show(myFTMessage, myFTTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.TopMost = True
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal

                End If

            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Without reuse, the form class is chosen by comparing LicenseModule.ActivationState with a
    ''' decoded resource string. An equal value opens DefaultForm, and any other value, including
    ''' Nothing, opens FBDefaultForm.
    ''' </summary>
    Public Sub LaunchDefaultForm()
        Try
            If _reuseOpenForms = False Then
                If LicenseModule.ActivationState = ResourceDecoder.DecryptString(708583817) Then
                    Dim df As New DefaultForm
                    df.Show()
                Else
                    Dim bf As New FBDefaultForm
                    bf.Show()

                End If
            Else
                ' With reuse on, the held default form is restored whichever class it was created
                ' from.
                If Not myFormLibrary.myDefaultForm Is Nothing Then
                    myFormLibrary.myDefaultForm.WindowState = FormWindowState.Normal
                    myFormLibrary.myDefaultForm.Focus()

                Else
                    myFormLibrary.FRTActiveForm.TopMost = False

                    Dim myFTMessage As String
                    myFTMessage = ResourceDecoder.DecryptString(708603948)
                    Dim myFTTitle As String
                    myFTTitle = ResourceDecoder.DecryptString(708585161)
                    MessageBox.Show(myFTMessage, myFTTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.TopMost = True
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal

                End If

            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Has no Try, so an exception from ProcessSelectedCells reaches the caller and screen updating
    ''' is not reset here.
    ''' </summary>
    Friend Sub RunSpecialFormat()
        TableFormulaModule.ProcessSelectedCells()
    End Sub

    ''' <summary>
    ''' Ignores _reuseOpenForms: the held formula window is restored and focused, and a new one is
    ''' created only when none exists.
    ''' </summary>
    Friend Sub LaunchFormulaWindow()
        Try
            If Not myFormLibrary.myFormulaWindow Is Nothing Then
                myFormLibrary.myFormulaWindow.WindowState = FormWindowState.Normal
                myFormLibrary.myFormulaWindow.Focus()

            Else
                Dim prw As New FormulaWindow
                prw.Show()
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The registration form is constructed before the Try, so only failures in Show are reported
    ''' by the Catch.
    ''' </summary>
    Friend Sub LaunchRegistrationForm()
        Dim myEnterRegistrationCode As New EnterRegistrationCode

        Try
            myEnterRegistrationCode.Show()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the financial reporting help, this passes TableFormulaModule.InstallPath to the shell
    ''' on its own.
    ''' </summary>
    Friend Sub LaunchHelpUrl()
        Try
            Process.Start(TableFormulaModule.InstallPath)

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The notice form is constructed before the Try, so only failures in Show are reported by the
    ''' Catch.
    ''' </summary>
    Friend Sub LaunchLicenseForm()
        Dim noticeForm As New TrialNoticeForm
        Try
            noticeForm.Show()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Shows a yes/no question built from two decoded resources; with no Try, any exception goes to
    ''' the caller.
    ''' </summary>
    Friend Sub ShowConfirmationPrompt()
        Dim mPrompt As String = ResourceDecoder.DecryptString(708604915)
        Dim myResult As DialogResult
        Dim mTitle2 As String = ResourceDecoder.DecryptString(708584532)
        myResult = MessageBox.Show(mPrompt, mTitle2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' TopMost is raised here after the box closes but is not lowered before it in this method.
        If _reuseOpenForms = True Then
            myFormLibrary.FRTActiveForm.TopMost = True
        End If
        If myResult = DialogResult.No Then
            Exit Sub
        End If
    End Sub

End Module
