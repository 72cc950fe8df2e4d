Imports Microsoft.Office.Interop.Word
Imports System.Windows.Forms
Imports Word = Microsoft.Office.Interop.Word

''' <summary>
''' Converts formula fields in the selection into their result text. State is kept in module fields
''' shared by ConvertFieldFormulasToTextMultiFields and myPreCalcProcedure, so the second only works
''' after the first has filled them for the same selection.
''' </summary>
Module ConvertAndUpdateFormulas

    'Word Application
    Private myWord As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Field initialisers run once, before the module is first used, so Globals.ThisAddIn must
    ''' already be set. myWordDoc keeps the document that was active at that moment.
    ''' </summary>
    Private myWordDoc As Word.Document = myWord.ActiveDocument

    'Declaring module variables
    Private myFields() As Word.Field
    Private myResults() As String
    Private mySelRange As Word.Range
    ''' <summary>
    ''' Set by myPreCalcProcedure when recalculated results differ and the user declines to
    ''' continue. The caller reads it and resets it to False.
    ''' </summary>
    Private ResultsAlert As Boolean = False
    Private myFieldCount As Integer
    Private ProcessMessage As String = Nothing


    '-----------------------------------------------------------------
    'This procedure is linked to the Convert to Text/Values button
    '-----------------------------------------------------------------
    Friend Sub ConvertFieldFormulasToTextMultiFields()
        Try

            Dim myWholeFieldCount As Integer
            Dim myRecalcFields As Integer

            'Need to store value of selection
            mySelRange = myWord.Selection.Range

            'Get the count of all the fields in the selection
            myFieldCount = myWord.Selection.Fields.Count

            'The Exit Sub replaces the old goto tags
            If myFieldCount = 0 Then

                'This section turns the top most property of open forms off so the message shows on top of all other windows
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                ProcessMessage = "There are no formula fields in your" & vbCr & "selection to convert to text."
                MessageBox.Show(ProcessMessage, "Invalid Selection", MessageBoxButtons.OK, _
                      MessageBoxIcon.Information)

                'This section turns the top most property of open forms back on
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If

                Exit Sub

            End If

            myWholeFieldCount = 0
            ' The upper bound is count minus 1, giving exactly one slot per field. The zero case
            ' has already exited, so the bound is never -1.
            ReDim myFields(myFieldCount - 1)
            ReDim myResults(myFieldCount - 1)

            ' Snapshot of every field and its result before anything changes. Word field
            ' collections start at 1, hence the +1 index.
            For myWholeFieldCount = 0 To (myFieldCount - 1)
                myFields(myWholeFieldCount) = myWord.Selection.Fields(myWholeFieldCount + 1)
                myResults(myWholeFieldCount) = myFields(myWholeFieldCount).Result.Text
            Next myWholeFieldCount

            myWholeFieldCount = 0
            ' Re-reads formula results with each field selected. These are the baseline
            ' myPreCalcProcedure compares against. Selecting moves the Word selection, which is
            ' why the original range was saved in mySelRange.
            For myWholeFieldCount = 0 To (myFieldCount - 1)
                If myFields(myWholeFieldCount).Type = Word.WdFieldType.wdFieldExpression Then
                    myFields(myWholeFieldCount).Select()
                    myResults(myWholeFieldCount) = myFields(myWholeFieldCount).Result.Text
                End If
            Next myWholeFieldCount

            'Intitializes field formula recalculating count
            myRecalcFields = 0

            'Counting the number of field formulas in the selection to see if any formulas would be converted to text
            myWholeFieldCount = 0
            ' Only expression fields count. Other field types are left in place by the conversion
            ' below.
            For myWholeFieldCount = 0 To (myFieldCount - 1)
                If myFields(myWholeFieldCount).Type = Word.WdFieldType.wdFieldExpression Then
                    myRecalcFields = myRecalcFields + 1
                End If
            Next myWholeFieldCount

            'If there are no formulas in the selection to recalculate the process is stopped
            If myRecalcFields = 0 Then

                'This section turns the top most property of open forms off so the message shows on top of all other windows
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                ProcessMessage = "There are no formula fields in your" & vbCr & "selection to convert to text."
                MessageBox.Show(ProcessMessage, "Invalid Selection", MessageBoxButtons.OK, _
                      MessageBoxIcon.Information)

                'This section turns the top most property of open forms back on
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If

                Exit Sub

            End If

            myFormLibrary.myProgressForm = New ProgressForm

            myFormLibrary.myProgressForm.ProgressBar1.Value = 0
            ' Room for two steps per field. The conversion loop below advances this bar once for
            ' every field, formula or not.
            myFormLibrary.myProgressForm.ProgressBar1.Maximum = (myFieldCount * 2)
            myFormLibrary.myProgressForm.Show()

            'If the selection is only a single table run the row recalculation procedure in the myPreCalcProcedure sub first, then revert back to this procedure
            If ((myWord.Selection.Information(WdInformation.wdWithInTable) = True) AndAlso (myWord.Selection.Tables.Count = 1)) Then
                myPreCalcProcedure()
            End If

            'When the user does not continue after the message about the changed results in the myPreCalcProcedure sub the process stops
            If ResultsAlert = True Then
                ResultsAlert = False
                Exit Sub
            End If

            'Intitializes field formula recalculating count
            myRecalcFields = 0

            For myWholeFieldCount = 0 To (myFieldCount - 1)
                If myFields(myWholeFieldCount).Type = Word.WdFieldType.wdFieldExpression Then
                    ' The field is selected so the inserted text lands where it was. The result
                    ' must be read before Delete, since the result goes away with the field.
                    myFields(myWholeFieldCount).Select()
                    myResults(myWholeFieldCount) = myFields(myWholeFieldCount).Result.Text
                    OtherMacros.CheckIfBookMarkExists()
                    myResults(myWholeFieldCount) = myFields(myWholeFieldCount).Result.Text
                    myFields(myWholeFieldCount).Delete()
                    myWord.Selection.InsertAfter(myResults(myWholeFieldCount))
                    myWord.Selection.Text.Trim()
                    OtherMacros.PreserveBookMark()
                    myRecalcFields = myRecalcFields + 1
                End If
                ' Advances for every field, converted or skipped.
                myFormLibrary.myProgressForm.ProgressBar1.Value += 1
            Next myWholeFieldCount


            myFormLibrary.myProgressForm.Close()

            'This procedure counts the field formulas and displays the number of formula fields recalculated
            If myRecalcFields = 1 Then

                'This section turns the top most property of open forms off so the message shows on top of all other windows
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                ProcessMessage = "1 formula field was converted to text."
                MessageBox.Show(ProcessMessage, "Formula Conversion Result", MessageBoxButtons.OK, _
                      MessageBoxIcon.Information)

                'This section turns the top most property of open forms back on
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If

            Else

                'This section turns the top most property of open forms off so the message shows on top of all other windows
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                ProcessMessage = myRecalcFields & " formula fields were converted to text."
                MessageBox.Show(ProcessMessage, "Formula Conversion Result", MessageBoxButtons.OK, _
                      MessageBoxIcon.Information)

                'This section turns the top most property of open forms back on
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If


            End If

        Catch ex As Exception
            If myFormLibrary.myProgressForm IsNot Nothing Then myFormLibrary.myProgressForm.Close()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, _
                       MessageBoxIcon.Error)
        End Try
    End Sub

    '-----------------------------------------------------------------
    'This procedure calculates the cells if the selection has cells 
    '-----------------------------------------------------------------
    Friend Sub myPreCalcProcedure()
        ' Optionally recalculates, then compares each formula result against the snapshot in
        ' myResults. It needs myFields, myResults, myFieldCount and mySelRange as set by
        ' ConvertFieldFormulasToTextMultiFields.
        Try

            Dim ValueChanged As String = "The recalculated values listed below were changed." & vbCr & "Do you want to continue converting the fields to text?"

            Dim MyCalcRes() As String
            Dim myAlert As DialogResult
            Dim UpdateAlert As String
            Dim TitleBar As String
            Dim myResult As DialogResult
            Dim MyFieldCounter As Integer
            Dim myCounter As Integer

            ' Same bounds as myFields, so the indexes line up.
            ReDim MyCalcRes(myFieldCount - 1)


            'Forces the selection back to the selection start of the original selection
            mySelRange.Select()

            'Checking if they want to requalify the formulas before converting them to text
            UpdateAlert = "Do you want to recalculate formulas in the selection" & vbCr & "before converting to text?"
            TitleBar = "Recalculate Formulas"

            ' The loops before this call selected single fields, so the original selection was
            ' restored above. Fields.Update below works on whatever is selected.
            If MenuAction.FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = False
            myAlert = MessageBox.Show(UpdateAlert, TitleBar, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MenuAction.FRTFormOpened = True Then myFormLibrary.FRTActiveForm.TopMost = True

            'If Yes then it runs the update cycle 3 times
            If (myAlert = DialogResult.Yes) Then

                ' Repeated passes let formulas that read other formula results settle. Three is a
                ' fixed number of passes.
                For myCounter = 1 To 3
                    myWord.Selection.Fields.Update()
                Next myCounter

            End If


            MyFieldCounter = 0
            ' Reset so a leftover value from an earlier run cannot stop this conversion.
            ResultsAlert = False

            For MyFieldCounter = 0 To (myFieldCount - 1)
                If myFields(MyFieldCounter).Type = Word.WdFieldType.wdFieldExpression Then
                    myFields(MyFieldCounter).Select()
                    MyCalcRes(MyFieldCounter) = myFields(MyFieldCounter).Result.Text
                    ' This is a plain text comparison, so any difference in the result text counts
                    ' as a change, not only a different number.
                    If MyCalcRes(MyFieldCounter) <> myResults(MyFieldCounter) Then
                        ResultsAlert = True
                        ' The changed field is selected, so CellAddress reports its cell. This
                        ' adds a line such as "B3 changed from 10 To 12".
                        FormulaBuilderModule.CellAddress()
                        ValueChanged = ValueChanged & vbCr & FormulaBuilderModule.myCellAddress & " changed from " & myResults(MyFieldCounter) & " To " & MyCalcRes(MyFieldCounter)
                    End If
                End If
                'Adding to the progress bar
                myFormLibrary.myProgressBar.Value += 1
            Next MyFieldCounter

            'If the resulting field formulas changed after the recalculation then a messagebox will appear 
            If ResultsAlert = True Then

                'This section turns the top most property of open forms off so the message shows on top of all other windows
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If

                myResult = MessageBox.Show(ValueChanged, "Formula Conversion Alert", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                'This section turns the top most property of open forms back on
                If MenuAction.FRTFormOpened = True Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If

                ' Yes clears the flag and the caller goes on converting. Any other answer leaves
                ' it True and closes the progress form, and the caller stops.
                If myResult = DialogResult.Yes Then

                    ResultsAlert = False

                Else

                    'Changes the status of the ResultsAlert to true. This way the main formula conversion macro knows to stop
                    ResultsAlert = True

                    'Closes the progress form
                    myFormLibrary.myProgressForm.Close()

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, _
               MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ErrorMessage(ByVal ex As Exception)

        'This section turns the top most property of open forms off so the message shows on top of all other windows
        If MenuAction.FRTFormOpened = True Then
            myFormLibrary.FRTActiveForm.TopMost = False
        End If

        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, _
           MessageBoxIcon.Error)

        'This section keeps the top most property of open forms off
        If MenuAction.FRTFormOpened = True Then
            myFormLibrary.FRTActiveForm.TopMost = False
        End If

    End Sub

End Module
