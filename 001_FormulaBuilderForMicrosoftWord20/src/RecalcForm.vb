Imports System.Windows.Forms

''' <summary>
''' Dialog offering a recalc of the selection or of the whole document. Load registers it in the
''' shared open-form state and FormClosed clears that state again.
''' </summary>
Public Class RecalcForm

    'Declare application objects
    Dim oWordApp As Microsoft.Office.Interop.Word.Application


    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        'Initialize the application objects
        oWordApp = Globals.ThisAddIn.Application

        'This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Undoes the three assignments made in Load. Keep both handlers in step when shared form state
    ''' is added or removed.
    ''' </summary>
    Private Sub RecalcForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Flag this form as no longer open
        MenuAction.FRTFormOpened = False

        'Clear the active form property so users aren't unknowingly
        'returned to a form that is no longer desired
        myFormLibrary.FRTActiveForm = Nothing

        'Clear the module variable
        myFormLibrary.myRecalcForm = Nothing

    End Sub

    Private Sub RecalcForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An exception here skips every later assignment, so the form can open without being
        ' flagged as open.
        Try
            'Assign this form to the module variable
            myFormLibrary.myRecalcForm = Me

            'Set the form icon
            Me.Icon = My.Resources.BSLogo

            'Flag this form as open
            MenuAction.FRTFormOpened = True

            'Set the active form property
            myFormLibrary.FRTActiveForm = Me

            'If something is selected, enable the RecalcSelection button
            'so the user can run a Recalc on their selection
            'Protect against situations where they selected one character of something
            'that's not actually a formula, as the message boxes confuse the user a bit.
            If oWordApp.Selection.Characters.Count > 1 Then
                ' The designer leaves this button disabled, so it only becomes usable when more
                ' than one character is selected.
                RecalcSelectionButton.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Handles the click event for the RecalcSelection button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RecalcSelectionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecalcSelectionButton.Click

        ' DoRecalcSelection catches its own errors, so the bookmark pass and Close still run after
        ' a failed recalc. Errors from the other calls skip Close, leaving the form open.
        Try
            'Turn screen updating off to speed up macro execution
            oWordApp.ScreenUpdating = False

            'Delete all stray marker bookmarks
            DeleteStrayBookmarks()

            'Call the recalc selection subroutine
            DoRecalcSelection()

            'Call the bookmark updating macro
            'It shouldn't do anything here since no new
            'formulas were added, but just to be safe
            EvaluateAllBookmarkFields()

            'Turn screen updating back on
            oWordApp.ScreenUpdating = True

            'Close the form
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            oWordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Handles the click event for the RecalcAll button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RecalcAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecalcAllButton.Click

        ' WholeStory must come before DoRecalcSelection, which reads only the current selection.
        ' The whole document stays selected afterwards.
        Try
            'Turn screen updating off to speed up macro execution
            oWordApp.ScreenUpdating = False

            'Delete all stray marker bookmarks
            DeleteStrayBookmarks()

            'Select the entire document
            oWordApp.Selection.WholeStory()

            'Call the recalc selection subroutine
            Call DoRecalcSelection()

            'Call the bookmark updating macro
            'It shouldn't do anything here since no new
            'formulas were added, but just to be safe
            EvaluateAllBookmarkFields()

            'Turn screen updating back on
            oWordApp.ScreenUpdating = True

            'Close the form
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            oWordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Handles the click event for the Cancel button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelRecalcButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelRecalcButton.Click
        'Close the form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs recalc for all fields in the selection
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoRecalcSelection()

        Dim intNum As Integer
        Dim intI As Integer
        Dim intCount As Integer

        'Set the counters to zero at the start
        intNum = 0
        intI = 0
        ' Counts only expression fields that were updated, not every field seen. For example, 5
        ' fields with 3 expressions give a result of 3.
        intCount = 0

        ' Fields.Count is read once and each field is fetched again by index. Updating an
        ' expression field is assumed not to change how many fields the selection holds.
        Try

            'Set a variable equal to the number of fields in the selection
            'This is nice because we can just loop through the count instead
            'of using a Do While or For Each loop
            intNum = oWordApp.Selection.Fields.Count

            'Loop through each field in the selection
            For intI = 1 To intNum

                'Every field of the expression type is a formula field
                'and should be recalculated
                If oWordApp.Selection.Fields.Item(intI).Type = Microsoft.Office.Interop.Word.WdFieldType.wdFieldExpression Then

                    'Update the field
                    oWordApp.Selection.Fields.Item(intI).Update()

                    'Increment the counter
                    intCount = intCount + 1

                End If

            Next intI

            'If the count is still 0, then show an error message
            If intCount = 0 Then
                MsgBox("There are no formula fields in your" & vbCr & "selection to recalculate.", vbInformation, "Invalid Selection")
            ElseIf intCount = 1 Then
                ' Singular wording is kept separate from the plural message below.
                MsgBox("1 formula field was recalculated.", vbInformation, "Recalculation Result")
            Else
                MsgBox(intCount & " formula fields were recalculated.", vbInformation, "Recalculation Results")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the stray marker bookmarks: hidden ones (named with a leading "_") that no longer
    ''' cover any text. The user's own bookmarks stay, empty or not.
    ''' </summary>
    Private Sub DeleteStrayBookmarks()

        Dim myBookmarks As Microsoft.Office.Interop.Word.Bookmarks = oWordApp.ActiveDocument.Bookmarks

        Try
            myBookmarks.ShowHidden = True
            ' Walked from the end, since a deletion moves the later bookmarks down one index.
            For intI As Integer = myBookmarks.Count To 1 Step -1
                With myBookmarks.Item(intI)
                    If .Empty = True AndAlso .Name.StartsWith("_") Then .Delete()
                End With
            Next intI
            myBookmarks.ShowHidden = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Updates once more every formula field of the document whose code names a bookmark, so that a
    ''' formula reading a bookmarked value shows what that value became in the recalculation.
    ''' </summary>
    Private Sub EvaluateAllBookmarkFields()

        Try
            For Each myField As Microsoft.Office.Interop.Word.Field In oWordApp.ActiveDocument.Fields
                If myField.Type = Microsoft.Office.Interop.Word.WdFieldType.wdFieldExpression Then
                    For Each myBookmark As Microsoft.Office.Interop.Word.Bookmark In oWordApp.ActiveDocument.Bookmarks
                        ' Whole word only, so "Total" is not found in "Total2".
                        If System.Text.RegularExpressions.Regex.IsMatch(myField.Code.Text, "\b" & myBookmark.Name & "\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                            myField.Update()
                            Exit For
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
