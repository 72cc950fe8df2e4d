' Builds a spreadsheet-style address for the current Word table selection and inserts it at the
' caret of the formula window. InsertReferenceIntoFormula calls CaptureReference, which warns and
' stops when the selection is outside a table. Otherwise it passes to CaptureSingleCell for one
' cell or f_Selected_Cells_Table for several. Both write into the shared _formulaReference,
' turning column numbers into letters through ColumnName, and InsertReferenceIntoFormula then
' reads that field. The capture and insert routines each catch their own exceptions, show them in
' a message box and turn Word screen updating back on.
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Word.WdInformation
Imports Microsoft.Office.Interop.Word.WdCharacterWidth
Imports Microsoft.Office.Interop.Word.WdDefaultFilePath
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Word = Microsoft.Office.Interop.Word

Friend Module FormulaInserter

    ''' <summary>
    ''' Last reference built, either a single address such as "B3" or a range such as "Table Range
    ''' [A2:C4]". It keeps its old value when a capture stops early.
    ''' </summary>
    Friend _formulaReference As String
    ''' <summary>
    ''' Written by f_Selected_Cells_Table. CaptureSingleCell uses a local of the same name instead.
    ''' </summary>
    Private myCell As Word.Cells
    ''' <summary>
    ''' Addresses of the first and last selected cells, which form the two ends of the range text.
    ''' </summary>
    Private CellRange1 As String
    Private CellRange2 As String
    Friend _isTableMode As Boolean
    ''' <summary>
    ''' Resolved through AddInAccessor once, when the module first initializes.
    ''' </summary>
    Private myApplication As Word.Application = AddInAccessor.GetAddIn().Application
    Friend _statusText As String = Nothing
    Friend _isBusy As Boolean = False
    Private myRange As Word.Range = Nothing

    '**********************************************************************************************************
    ' GET THE CELL ADDRESS OF THE CURRENT SELECTION
    '**********************************************************************************************************

    Friend Sub CaptureReference()
        Try
            ' Information(wdWithInTable) is True only when the selection lies inside a table.
            If myApplication.Selection.Range.Information(wdWithInTable) = False Then
                ShowSelectionWarning()
                ' Jumps to the label that sits inside the Try just before Catch, so the routine
                ' returns without an error message and leaves _formulaReference untouched.
                GoTo c_Errors
            End If

            ' Get number of cells selected
            Dim intCellCount As Integer = myApplication.Selection.Range.Cells.Count
            ' A selection that spans more than one cell becomes a range reference instead of a
            ' single address.
            If intCellCount > 1 Then
                f_Selected_Cells_Table()
                GoTo c_Errors
            End If

            CaptureSingleCell()

c_Errors:
        Catch ex As Exception
            ' Screen updating is switched back on so Word is not left without refreshes after a
            ' failure.
            MessageBox.Show(ex.Message, "Formula Builder Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub


    '**********************************************************************************************************
    ' GET CELL ADDRESS - SINGLE CELL
    '**********************************************************************************************************

    Friend Sub CaptureSingleCell()
        'PURPOSE: Returns Active Cell's Row and Column Index
        Try

            myApplication.Selection.Range.Select()
            Dim myCell As Word.Cells
            Dim myRow As Integer
            Dim myColumn As Integer
            myCell = myApplication.Selection.Cells
            ' Word collections are 1-based, so Item(1) is the first selected cell.
            myRow = myCell.Item(1).RowIndex
            myColumn = myCell.Item(1).ColumnIndex
            Dim x As String = ColumnName(myColumn)
            ' For example, column 2 and row 3 give "B3".
            _formulaReference = x & myRow
            Exit Sub

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Formula Builder Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try

    End Sub


    '**********************************************************************************************************
    ' CONVERT A COLUMN NUMBER TO ITS COLUMN LETTERS
    '**********************************************************************************************************

    Public Function ColumnName(ByVal columnNumber As Integer) As String
        Dim result As String
        ' Numbers above 701 return an empty string, so callers get only the row number, for
        ' example "5" for row 5.
        If columnNumber > 701 Then
            result = String.Empty
        Else
            Dim firstLetter As Integer
            Dim letters As String
            If columnNumber <= 26 Then
                ' Character code 65 is "A", so 1 maps to "A" and 26 maps to "Z".
                letters = Chr(CInt(64! + columnNumber))
            Else
                ' Int floors the floating division to give the first letter's index, for example
                ' Int(27/26) = 1 for column 28.
                firstLetter = CInt(Int((columnNumber - 1) / 26))
                ' The remainder picks the second letter. Column 28 gives "A" and Chr(64 + 28 - 26)
                ' = "B", so the result is "AB". Column 52 gives "AZ" and column 53 gives "BA".
                letters = Chr(CInt(64! + firstLetter)) & Chr(CInt(64! + (columnNumber - firstLetter * 26)))
            End If
            result = letters
        End If
        Return result
    End Function


    '******************************************************************************************************
    '  GET CELL ADDRESS - NON TABLE
    '******************************************************************************************************

    Friend Sub ShowSelectionWarning()
        ' With reused forms, the active form stops being topmost so it cannot cover the warning
        ' box, and it is made topmost again afterwards.
        If MenuAction._reuseOpenForms Then
            myFormLibrary.FRTActiveForm.TopMost = False
        End If
        Dim msg As String = "Please select a table cell to reference this cell in your formula."
        Dim header As String = "Cell Reference"
        MessageBox.Show(msg, header, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        If MenuAction._reuseOpenForms Then
            myFormLibrary.FRTActiveForm.TopMost = True
        End If
    End Sub


    '**********************************************************************************************************
    ' GET CELL ADDRESS - MULTIPLE  CELLS
    '**********************************************************************************************************

    Private Sub f_Selected_Cells_Table()
        'PURPOSE: Returns Active Cell's Row and Column Index

        Try
            'Ensure a cell is selected
            If myApplication.Selection.Range.Information(wdWithInTable) = False Then
                ShowSelectionWarning()
                GoTo c_Errors
            End If
            myApplication.Selection.Range.Select()
            Dim myRow1 As Integer
            Dim myColumn1 As Integer
            Dim myRow2 As Integer
            Dim myColumn2 As Integer

            ' Get cell addresses
            myCell = myApplication.Selection.Cells
            ' The first and last cells in Word's selection order give the two corners of the
            ' range.
            Dim myCount As Integer = myCell.Count
            myRow1 = myCell.Item(1).RowIndex
            myColumn1 = myCell.Item(1).ColumnIndex
            myRow2 = myCell.Item(myCount).RowIndex
            myColumn2 = myCell.Item(myCount).ColumnIndex

            CellRange1 = ColumnName(myColumn1) & myRow1
            CellRange2 = ColumnName(myColumn2) & myRow2
            ' For example, a selection from column 1 row 2 to column 3 row 4 produces "Table Range
            ' [A2:C4]".
            _formulaReference = "Table Range [" & CellRange1 & ":" & CellRange2 & "]"
            Exit Sub

            ' Error
c_Errors:
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Formula Builder Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try

    End Sub


    '****************************************************************************************************
    '  POST CELL ADDRESS TO FORMULA WINDOW
    '****************************************************************************************************

    Friend Sub InsertReferenceIntoFormula()

        ' When the selection is outside a table, nothing is inserted and no warning appears,
        ' because CaptureReference is never reached.
        Try

            ' Get selected text address 
            If myApplication.Selection.Range.Information(wdWithInTable) = True Then
                Dim myRange As Word.Range = myApplication.Selection.Range

                ' Find active cell address
                CaptureReference()

                ' Define selection in formula window window
                Dim str1 As String = myFormLibrary.myFBFormulaWindow.Text
                Dim pos As Integer = myFormLibrary.myFBFormulaWindow.SelectionStart
                ' The reference goes in at the caret, not at the end. For example, "=SUM()" with
                ' the caret at 5 and reference "B3" becomes "=SUM(B3)".
                Dim str2 As String = str1.Insert(pos, _formulaReference)
                Dim addressLength As Integer = Len(_formulaReference)

                ' Post to fromula window
                myFormLibrary.myFBFormulaWindow.Focus()
                ' Assigning Text replaces the whole content, so the caret has to be set again
                ' below.
                myFormLibrary.myFBFormulaWindow.Text = str2

                ' Set cursor at end of window
                myFormLibrary.myFBFormulaWindow.SelectionStart = Len(myFormLibrary.myFBFormulaWindow.Text) + 1

                ' Set focus for next insert
                pos = pos + addressLength
                ' Puts the caret right after the inserted reference, at 7 in the example above, so
                ' the next insert follows it.
                myFormLibrary.myFBFormulaWindow.SelectionStart = pos

                ' Clear the address
                str2 = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Formula Builder Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try

    End Sub


End Module
