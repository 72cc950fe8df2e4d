' Provides the add-in's menu entry points for a Word document. Each routine converts field
' formulas to text over a chosen scope, opens or re-shows a tool form, or hands off to helpers in
' other modules. Most routines catch any exception, show its message in a box and switch Word
' screen updating back on so Word does not stay frozen. Shared state is the FRTFormOpened flag
' together with the shared form slots in myFormLibrary. When the flag is set, FRTActiveForm has
' TopMost turned off while a message box shows, so the box is not hidden behind it, and turned
' back on afterwards. The conversion routines keep the user's range, widen the selection, confirm,
' run the conversion with screen updating off, and then reselect the saved range.
Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Public Module MenuAction
    ''' <summary>
    ''' Set once, when the module is first touched, so every routine here works through this one
    ''' Word application reference.
    ''' </summary>
    Private myApplication As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' When True, the routines treat FRTActiveForm as an open, always-on-top form and change its
    ''' TopMost and WindowState directly, so it must not be Nothing while this flag is set.
    ''' </summary>
    Friend FRTFormOpened As Boolean
    Friend FRTFormAsObjectOpened As System.Windows.Forms.Form = Nothing
    Friend ResidentNumFormat As String

    'Launch convert formulas to text
    Public Sub LaunchFormToText()
        Try
            ' Saved before anything is reselected, so the user's original range can be put back
            ' after the conversion.
            Dim mySelection1 As Word.Range = myApplication.Selection.Range
            ' Turns off topmost so the confirmation box is not covered by the open form. The
            ' matching line after the prompt turns it back on whichever button is pressed.
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = False
            Dim Msg1 As String
            Dim Msg2 As String
            Dim Msg3 As DialogResult
            Msg1 = "Do you want to convert formulas to text in this selection?."
            Msg2 = "Warning"
            Msg3 = MessageBox.Show(Msg1, Msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = True
            If Msg3 = DialogResult.No Then
                Exit Sub
            Else
                ' Screen updating stays off while the conversion runs. The Catch below turns it
                ' back on if the conversion throws.
                myApplication.Application.ScreenUpdating = False
                ' For example, if the caret sits inside cell B2, Cells.Count is 1 and all of B2 is
                ' selected, so the conversion covers the cell instead of an empty insertion point.
                ' A selection over several cells, or one outside a table, is used as it is.
                If myApplication.Selection.Information(Word.WdInformation.wdWithInTable) = True Then
                    If myApplication.Selection.Range.Cells.Count = 1 Then myApplication.Selection.Range.Cells(1).Select()
                End If
                ' The call takes no arguments, so the scope it works on is whatever the selection
                ' is at this moment. That is why the widening steps come before it.
                ConvertAndUpdateFormulas.ConvertFieldFormulasToTextMultiFields()
                ' Puts back the range saved at the start. On the No path nothing has been
                ' reselected yet in this routine, so there is nothing to restore there.
                mySelection1.Select()
                myApplication.Application.ScreenUpdating = True
            End If
        Catch ex As Exception
            ' Reports the failure and turns screen updating back on, because the exception may
            ' have skipped the line that does this in the Try block.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch convert formulas to text cell
    Public Sub LaunchFormToTextCell()
        Try
            Dim mySelection1 As Word.Range = myApplication.Selection.Range
            ' Outside a table there is no cell to convert, so the routine hands off to
            ' CursorInCellTest and returns without prompting.
            If myApplication.Selection.Information(Word.WdInformation.wdWithInTable) = False Then
                CopyPasteFormulas.CursorInCellTest()
                Exit Sub
            End If
            ' Narrows the selection to its first cell. If B2:C3 is selected, only B2 is converted.
            myApplication.Selection.Cells(1).Select()
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = False
            Dim Msg1 As String
            Dim Msg2 As String
            Dim Msg3 As DialogResult
            Msg1 = "Do you want to convert formulas to text in this selection?."
            Msg2 = "Warning"
            Msg3 = MessageBox.Show(Msg1, Msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = True
            ' Unlike the whole-selection routine, the selection has already been changed before
            ' the prompt, so the No path must also restore the saved range.
            If Msg3 = DialogResult.No Then
                mySelection1.Select()
                Exit Sub
            Else
                myApplication.Application.ScreenUpdating = False
                ConvertAndUpdateFormulas.ConvertFieldFormulasToTextMultiFields()
                mySelection1.Select()
                myApplication.Application.ScreenUpdating = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch convert formulas to text row
    Public Sub LaunchFormToTextRow()
        Try
            Dim mySelection1 As Word.Range
            mySelection1 = myApplication.Selection.Range
            If myApplication.Selection.Information(Word.WdInformation.wdWithInTable) = False Then
                CopyPasteFormulas.CursorInCellTest()
                Exit Sub
            End If
            ' Widens the selection to whole table rows before the prompt, so the user sees exactly
            ' what will be converted.
            myApplication.Selection.SelectRow()
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = False
            Dim Msg1 As String
            Dim Msg2 As String
            Dim Msg3 As DialogResult
            Msg1 = "Do you want to convert formulas to text in this selection?."
            Msg2 = "Warning"
            Msg3 = MessageBox.Show(Msg1, Msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = True
            If Msg3 = DialogResult.No Then
                ' The row was selected before the prompt, so declining still has to put the
                ' original range back.
                mySelection1.Select()
                Exit Sub
            Else
                myApplication.Application.ScreenUpdating = False
                ConvertAndUpdateFormulas.ConvertFieldFormulasToTextMultiFields()
                mySelection1.Select()
                myApplication.Application.ScreenUpdating = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch convert formulas to text column
    Public Sub LaunchFormToTextCol()
        Try
            Dim mySelection1 As Word.Range
            mySelection1 = myApplication.Selection.Range
            If myApplication.Selection.Information(Word.WdInformation.wdWithInTable) = False Then
                CopyPasteFormulas.CursorInCellTest()
                Exit Sub
            End If
            ' Widens the selection to whole table columns before the prompt, the same way the row
            ' routine widens to rows.
            myApplication.Selection.SelectColumn()
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = False
            Dim Msg1 As String
            Dim Msg2 As String
            Dim Msg3 As DialogResult
            Msg1 = "Do you want to convert formulas to text in this selection?."
            Msg2 = "Warning"
            Msg3 = MessageBox.Show(Msg1, Msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = True
            If Msg3 = DialogResult.No Then
                mySelection1.Select()
                Exit Sub
            Else
                myApplication.Application.ScreenUpdating = False
                ConvertAndUpdateFormulas.ConvertFieldFormulasToTextMultiFields()
                mySelection1.Select()
                myApplication.Application.ScreenUpdating = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch convert formulas to text table
    Public Sub LaunchFormToTextTable()
        Try
            Dim mySelection1 As Word.Range
            mySelection1 = myApplication.Selection.Range
            If myApplication.Selection.Information(Word.WdInformation.wdWithInTable) = False Then
                CopyPasteFormulas.CursorInCellTest()
                Exit Sub
            End If
            ' Selects the first table in the selection and asks the user to confirm that this
            ' highlighted table is the right one.
            myApplication.Selection.Tables(1).Select()
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = False
            Dim Msg1 As String
            Dim Msg2 As String
            Dim Msg3 As DialogResult
            Msg1 = "Is this the table you want to convert formulas to text?."
            Msg2 = "Warning"
            Msg3 = MessageBox.Show(Msg1, Msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = True
            If Msg3 = DialogResult.No Then
                mySelection1.Select()
                Exit Sub
            Else
                myApplication.Application.ScreenUpdating = False
                ConvertAndUpdateFormulas.ConvertFieldFormulasToTextMultiFields()
                mySelection1.Select()
                myApplication.Application.ScreenUpdating = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch convert formulas to text for entire document
    Public Sub LaunchFormToTextAll()
        Try
            Dim mySelection1 As Word.Range
            mySelection1 = myApplication.Selection.Range
            ' Selects the whole story that holds the selection. With the caret in the main text,
            ' that is the full body of the document.
            myApplication.Selection.WholeStory()
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = False
            Dim Msg1 As String
            Dim Msg2 As String
            Dim Msg3 As DialogResult
            Msg1 = "Did you want to convert formulas to text in the entire document?."
            Msg2 = "Warning"
            Msg3 = MessageBox.Show(Msg1, Msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = True
            If Msg3 = DialogResult.No Then
                mySelection1.Select()
                Exit Sub
            Else
                myApplication.Application.ScreenUpdating = False
                ConvertAndUpdateFormulas.ConvertFieldFormulasToTextMultiFields()
                mySelection1.Select()
                ' Reaches the same application object through Selection, so the effect matches the
                ' other routines that turn screen updating back on.
                myApplication.Selection.Application.ScreenUpdating = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch Formulua Recalc Form
    Public Sub LaunchFormulaRecalc()
        Try
            ' ShowDialog is modal, so this routine blocks until the recalculation form closes. Its
            ' Catch only turns screen updating back on and shows no message.
            Dim thisform As New RecalcForm
            thisform.ShowDialog()
        Catch ex As Exception
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch special copy
    Public Sub LaunchSpecialCopy()
        Try
            ' Copy and paste of formulas are handled entirely by CopyPasteFormulas. This wrapper
            ' only adds the shared error handling.
            CopyPasteFormulas.CopyFieldFrom()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch special paste for formulas
    Public Sub LaunchSpecialPaste()
        Try
            CopyPasteFormulas.CopyFieldTo()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch Help Topics
    Public Sub LaunchFinancialReportingHelp()
        Try
            ' Joins the program directory and the help file name with a backslash and lets the
            ' shell open the result with its associated program. A missing file surfaces as an
            ' exception in the Catch.
            Process.Start(sProgramDir & "\" & myHelpFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch insert line above table
    Public Sub LaunchInsertLineAboveTable()
        Try
            ' The table and border routines below all follow the same pattern: they hand the work
            ' to OtherMacros, and this module only adds the error box and the screen-updating
            ' reset.
            OtherMacros.InsertLineAboveTable()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch double line 
    Public Sub LaunchDoubleUnderline()
        Try
            OtherMacros.CellBorderDoubleUnderline()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch Single Underline
    Public Sub LaunchSingleUnderline()
        Try
            OtherMacros.CellBorderSingleUnderline()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch Clear Underline
    Public Sub LaunchClearUnderline()
        Try
            OtherMacros.CellBorderClearUnderline()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub


    'Launch landcsape menu
    Public Sub LaunchInsertLandscapePage()
        Try
            ' Landscape page insertion is handled inside OtherMacros. A failure there is reported
            ' here in the same way.
            OtherMacros.InsertLandscapePages()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch About Form
    Public Sub LaunchAboutForm()
        ' The form is built outside the Try, so an exception thrown while constructing it reaches
        ' the caller instead of this handler.
        Dim thisform As New AboutForm
        Try
            ' Show is modeless, so this returns at once and the form stays open next to Word.
            thisform.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch Formula Builder
    Public Sub LaunchFormulaBuilderMain()
        Dim index As Integer
        Try
            ' When no tracked tool form is open, a new builder form is created. Otherwise the code
            ' either brings back the builder form already open or reports that a different tool
            ' form is open.
            If FRTFormOpened = False Then
                Dim thisform As New FormulaBuilderForm
                thisform.Show()
                ' Reads myFBFormulaWindow right after Show, so by this point that slot must refer
                ' to the new form's formula text box. With text "=SUM(A1)" the length is 8 and
                ' SelectionStart becomes 9, which places the caret after the last character.
                index = Len(myFormLibrary.myFBFormulaWindow.Text)
                myFormLibrary.myFormulaBuilderForm.Focus()
                myFormLibrary.myFBFormulaWindow.Focus()
                myFormLibrary.myFBFormulaWindow.SelectionStart = index + 1
            Else
                ' A builder form that is already tracked is restored and focused instead of
                ' opening a second instance.
                If myFormLibrary.myFormulaBuilderForm IsNot Nothing Then
                    myFormLibrary.myFormulaBuilderForm.WindowState = FormWindowState.Normal
                    index = Len(myFormLibrary.myFBFormulaWindow.Text)
                    myFormLibrary.myFormulaBuilderForm.Focus()
                    myFormLibrary.myFBFormulaWindow.Focus()
                    myFormLibrary.myFBFormulaWindow.SelectionStart = index + 1
                Else
                    ' A different tool form holds the single slot. It is lowered for the message
                    ' box, then restored to normal size and made topmost again, so only one of
                    ' these forms is open at a time.
                    myFormLibrary.FRTActiveForm.TopMost = False
                    Dim Msg1 As String
                    Dim Msg2 As String
                    Msg1 = "Another form is already opened"
                    Msg2 = "Warning"
                    MessageBox.Show(Msg1, Msg2, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch cell address form
    Public Sub LaunchShowCellAddress()
        Try
            ' The cell-address form does not check FRTFormOpened, so it can be open alongside the
            ' other tool forms. Only one instance is kept, and it is reused if one is tracked.
            If myFormLibrary.myCellAddressForm IsNot Nothing Then
                myFormLibrary.myCellAddressForm.WindowState = FormWindowState.Normal
                myFormLibrary.myCellAddressForm.Focus()
            Else
                Dim thisform As New CellAddressForm
                thisform.Show()
            End If
            ' Returns focus to Word after the form is shown or raised, so the user can keep
            ' working in the document.
            myApplication.Activate()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch financial reporting tables form
    Public Sub LaunchFinanceTableMain()
        Try
            ' Same one-form-at-a-time rule as the builder: create a new form when none is open,
            ' re-show this form if it is the one open, and otherwise warn and raise the other
            ' form.
            If FRTFormOpened = False Then
                Dim thisform As New FinancialTablesForm
                thisform.Show()
            Else
                If myFormLibrary.myFinancialTablesForm IsNot Nothing Then
                    myFormLibrary.myFinancialTablesForm.WindowState = FormWindowState.Normal
                    myFormLibrary.myFinancialTablesForm.Focus()
                Else
                    myFormLibrary.FRTActiveForm.TopMost = False
                    Dim Msg1 As String
                    Dim Msg2 As String
                    Msg1 = "Another form is already opened"
                    Msg2 = "Warning"
                    MessageBox.Show(Msg1, Msg2, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.TopMost = True
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch table link form
    Public Sub LaunchTableLinkForm()
        Try
            If FRTFormOpened = False Then
                Dim thisform As New TableLinkForm
                thisform.Show()
            Else
                ' Here the existing table-link form is only restored to normal size. Focus is not
                ' called on it, unlike the other re-show paths.
                If myFormLibrary.myTableLinkForm IsNot Nothing Then
                    myFormLibrary.myTableLinkForm.WindowState = FormWindowState.Normal
                Else
                    myFormLibrary.FRTActiveForm.TopMost = False
                    Dim Msg1 As String
                    Dim Msg2 As String
                    Msg1 = "Another form is already opened"
                    Msg2 = "Warning"
                    MessageBox.Show(Msg1, Msg2, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.TopMost = True
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch number formatter
    Public Sub LaunchNumericFormatter()
        Try
            ' Same single-open-form rule as the other tool forms, applied to the numeric format
            ' form.
            If FRTFormOpened = False Then
                Dim thisform As New NumericFormatForm
                thisform.Show()
            Else
                If myFormLibrary.myNumericFormatForm IsNot Nothing Then
                    myFormLibrary.myNumericFormatForm.WindowState = FormWindowState.Normal
                    myFormLibrary.myNumericFormatForm.Focus()
                Else
                    myFormLibrary.FRTActiveForm.TopMost = False
                    Dim Msg1 As String
                    Dim Msg2 As String
                    Msg1 = "Another form is already opened"
                    Msg2 = "Warning"
                    MessageBox.Show(Msg1, Msg2, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.TopMost = True
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch default form
    Public Sub LaunchDefaultForm()
        Try
            If FRTFormOpened = False Then
                ' The edition name decides which registered COM class CreateObject instantiates.
                ' The result is late-bound Object, so Show is resolved at run time, and an unknown
                ' class name throws into the Catch.
                If myEditionName = "Accounting Edition" Then
                    Dim thisform As Object = CreateObject("Formula_Builder_for_Microsoft_Word_2003.DefaultForm")
                    thisform.Show()
                Else
                    Dim thisform As Object = CreateObject("Formula_Builder_for_Microsoft_Word_2003.FBDefaultForm")
                    thisform.Show()
                End If
            Else
                ' If the default form is already tracked, it is restored and focused instead of
                ' being created again through COM.
                If myFormLibrary.myDefaultForm IsNot Nothing Then
                    myFormLibrary.myDefaultForm.WindowState = FormWindowState.Normal
                    myFormLibrary.myDefaultForm.Focus()
                Else
                    myFormLibrary.FRTActiveForm.TopMost = False
                    Dim Msg1 As String
                    Dim Msg2 As String
                    Msg1 = "Another form is already opened"
                    Msg2 = "Warning"
                    MessageBox.Show(Msg1, Msg2, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myFormLibrary.FRTActiveForm.TopMost = True
                    myFormLibrary.FRTActiveForm.WindowState = FormWindowState.Normal
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch quick sum
    Friend Sub LaunchQuickSum()
        ' Has no Try block, so any exception from QuickSumProcedure goes straight to whoever
        ' called this routine.
        QuickSumProcedure()
    End Sub

    'Lauch view formula window
    Friend Sub LaunchViewFormulaWindow()
        Dim myCell As Word.Cell = Nothing
        Dim mySelection As Word.Selection = Nothing
        Try
            ' Like the cell-address form, the formula window ignores FRTFormOpened. It only reuses
            ' the one instance tracked in myFormLibrary.
            If myFormLibrary.myFormulaWindow IsNot Nothing Then
                myFormLibrary.myFormulaWindow.WindowState = FormWindowState.Normal
                myFormLibrary.myFormulaWindow.Focus()
            Else
                Dim thisform As New FormulaWindow
                thisform.Show()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch Registration Form
    Friend Sub LaunchRegCode()
        Dim mymsgBox As MessageBox = Nothing
        ' Constructed outside the Try, so only errors thrown by Show are reported by the handler
        ' below.
        Dim thisform As New EnterRegistrationCode
        Try
            thisform.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Launch Buy
    Friend Sub LaunchBuy()
        Try
            ' Process.Start hands the address string to the shell, which opens it in the default
            ' handler for that kind of address.
            Process.Start(RegNowBuyURL)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub


    'Launch Trial Days Left
    Friend Sub LaunchTrialDays()
        ' Constructed before the Try, as with the About and code-entry forms, so constructor
        ' failures are not caught here.
        Dim thisform As New TrialExpirationNotice
        Try
            thisform.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub

    'Recalc Formulas Q
    Friend Sub FormulaReclacQ()
        Dim Msg1 As String
        Dim Msg2 As String
        Dim Msg3 As DialogResult
        Msg1 = "Do you want to recalculate formulas in the selection?."
        Msg2 = "Recalculate Formulas"
        ' Lowers the open tool form around the prompt, in the same way as the conversion routines,
        ' so the question box is not hidden behind it.
        If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = False
        Msg3 = MessageBox.Show(Msg1, Msg2, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = True
        If Msg3 = DialogResult.No Then
            Exit Sub
        End If
    End Sub

End Module

''' <summary>
''' Holds shared slots, one per tool form kind. Nothing in a slot means no instance is tracked, and
''' the launch routines check the slots to decide whether to reuse an existing form or build a new
''' one.
''' </summary>
Public Class myFormLibrary
    Public Shared myFormulaBuilderForm As Form
    Public Shared myTableLinkForm As Form
    Public Shared myNumericFormatForm As Form
    Public Shared myFinancialTablesForm As Form
    Public Shared myDefaultForm As Form
    Public Shared myCellAddressForm As Form
    Public Shared myAboutForm As Form
    Public Shared myTrialExpirationNotice As Form
    Public Shared myExpireForm As Form
    Public Shared myEnterRegistrationCode As Form
    Public Shared myFormulaWindow As Form
    Public Shared myBookmarkForm As Form
    ''' <summary>
    ''' This slot holds the builder form's formula text box rather than a form.
    ''' LaunchFormulaBuilderMain uses it to put the caret at the end of the formula.
    ''' </summary>
    Public Shared myFBFormulaWindow As TextBox
    Public Shared myProgressForm As ProgressForm
    Public Shared myProgressBar As ProgressBar
    Public Shared myInsertWarning As Form
    Public Shared myRecalcForm As Form
    ''' <summary>
    ''' The form whose TopMost and WindowState are changed while FRTFormOpened is True. The launch
    ''' routines use it both to keep message boxes visible and to raise whichever tool form is
    ''' blocking a new one.
    ''' </summary>
    Public Shared FRTActiveForm As Form

End Class
