Imports System.Windows.Forms
Imports Microsoft.Office.Interop.Word
Imports Word = Microsoft.Office.Interop.Word

''' <summary>
''' Builds spreadsheet-style addresses for selected table cells and puts them into the formula
''' window. Results are passed through the module field myCellAddress.
''' </summary>
Module FormulaBuilderModule

    'Word Application
    Private myWord As Word.Application = Globals.ThisAddIn.Application

    'Declaring Module variables
    Friend myCellAddress As String
    Private myCells As Word.Cells
    Private myCellAddressFirst As String
    Private myCellAddressLast As String
    Friend myTableBookmarkName As String = Nothing
    Friend SameTableBMExist As Boolean = False
    Friend FRT_Cell_DoubleClick As Boolean
    Private myReturnTarget As Word.Range = Nothing

    ''' <summary>
    ''' Sets myCellAddress to "B3" for one cell or "(A1:B3)" for several. If the selection is not in
    ''' a table, or an error occurs, a message is shown and myCellAddress keeps its previous value.
    ''' </summary>
    Friend Sub CellAddress()

        Try

            'This first checks to see if the selection is within a table. If it is not a table then the selection is shown to be invalid. Only table cells can be referenced in the formula builder.
            'Cell to cell ranges are different from the multefields procedure. Multifields are solely used for multifield formulas
            If myWord.Selection.Range.Information(WdInformation.wdWithInTable) = False Then
                CellInTableErrorMessage()
                Exit Sub
            End If

            Dim mySelectionCount As Integer = myWord.Selection.Range.Cells.Count

            'If More than 1 cell is selected then it goes to the CalcAddress_MultiField procedure
            If mySelectionCount > 1 Then
                CalcAddress_MultiField()
                Exit Sub
            End If

            'If a single cell is selected it goes here
            DetermineCellAddress()
            Exit Sub


        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, _
                MessageBoxIcon.Error)
            myWord.ScreenUpdating = True
        End Try

    End Sub

    'Calculates Single Cell Address
    Friend Sub DetermineCellAddress()
        Try

            Dim ColNo As Integer
            Dim RowNo As Integer
            Dim ColCode As String

            myWord.Selection.Range.Select()

            Dim mySelCells As Word.Cells = myWord.Selection.Cells

            ' Uses the first cell of the selection. Word row and column indexes start at 1, so row
            ' 3, column 2 gives "B3".
            RowNo = mySelCells.Item(1).RowIndex
            ColNo = mySelCells.Item(1).ColumnIndex

            ColCode = GetAlphaCol(ColNo)

            myCellAddress = ColCode & RowNo

            Exit Sub

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, _
            MessageBoxIcon.Error)
            myWord.ScreenUpdating = True
        End Try

    End Sub

    '*********************************************************************
    'This function calculates the letters of the columns in an excel sheet
    '*********************************************************************
    Public Function GetAlphaCol(ByVal Col As Integer) As String
        ' Above 701 this returns an empty string, so the address would have no column letters.
        If Col > 701 Then
            Return ""
        End If

        ' 1 gives "A" and 26 gives "Z".
        If Col <= 26 Then Return Chr(64! + Col)
        Dim First As Integer

        ' The first letter counts whole blocks of 26 after the first. For example, 27 gives First
        ' = 1 and "AA", and 53 gives First = 2 and "BA".
        First = Int((Col - 1) / 26)
        Return Chr(64! + First) & Chr(64! + (Col - First * 26))

    End Function

    'Error Message for Invalid Selection
    Friend Sub CellInTableErrorMessage()

        'This section turns the top most property of open forms off so the message shows on top of all other windows
        If MenuAction.FRTFormOpened = True Then
            myFormLibrary.FRTActiveForm.TopMost = False
        End If

        'Invalid selection is shown if you select in a table but not at a cell(s)
        Dim Str As String
        Dim TitleBar As String

        Str = "Your selection is not a cell within a table." & vbCr & "Please click anywhere in the desired cell" & vbCr & "and try again."
        TitleBar = "Invalid Selection"
        MessageBox.Show(Str, TitleBar, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        'This section turns the top most property of open forms back on
        If MenuAction.FRTFormOpened = True Then
            myFormLibrary.FRTActiveForm.TopMost = True
        End If

    End Sub

    'Calculates Multields Cell Address
    Private Sub CalcAddress_MultiField()
        Try

            Dim myFrstColNo As Integer
            Dim myFrstRowNo As Integer
            Dim myFrstColCode As String
            Dim myLastColNo As Integer
            Dim myLastRowNo As Integer
            Dim myLastColCode As String
            Dim mySelectionCount As Integer

            'Making sure the fungtion skips this procedure if any of these are true
            If myWord.Selection.Range.Information(WdInformation.wdWithInTable) = False Then
                CellInTableErrorMessage()
                Exit Sub
            End If

            myWord.Selection.Range.Select()
            myCells = myWord.Selection.Cells
            mySelectionCount = myCells.Count

            ' The first and last cells of the selection are used as the corners. A block of 2
            ' columns and 3 rows starting at the top left gives A1 and B3, so "(A1:B3)".
            myFrstRowNo = myCells.Item(1).RowIndex
            myFrstColNo = myCells.Item(1).ColumnIndex
            myLastRowNo = myCells.Item(mySelectionCount).RowIndex
            myLastColNo = myCells.Item(mySelectionCount).ColumnIndex

            myFrstColCode = GetAlphaCol(myFrstColNo)
            myLastColCode = GetAlphaCol(myLastColNo)

            myCellAddressFirst = myFrstColCode & myFrstRowNo
            myCellAddressLast = myLastColCode & myLastRowNo

            ' The parentheses are part of the address inserted into the formula.
            myCellAddress = "(" & myCellAddressFirst & ":" & myCellAddressLast & ")"

        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, _
            MessageBoxIcon.Error)
            myWord.ScreenUpdating = True
        End Try

    End Sub

    'Adds Address to the Field formula window
    Friend Sub addToFormulaWindow()
        Try

            Dim myString As String
            Dim myBlank As String

            ' Outside a table nothing happens and no message is shown.
            If myWord.Selection.Range.Information(WdInformation.wdWithInTable) = True Then
                Dim myReturnTarget As Range
                myReturnTarget = myWord.Selection.Range
                CellAddress()

                myString = myFormLibrary.myFBFormulaWindow.Text

                Dim pos As Integer = myFormLibrary.myFBFormulaWindow.SelectionStart

                ' The address goes in at the caret, not at the end. For example, "=+B2" with the
                ' caret at 1 and address A1 becomes "=A1+B2".
                myString = myString.Insert(pos, myCellAddress)

                Dim myLength As Integer = Len(myCellAddress)

                myFormLibrary.myFBFormulaWindow.Focus()

                myFormLibrary.myFBFormulaWindow.Text = myString

                'Sets cursor to then end of the formula
                myFormLibrary.myFBFormulaWindow.SelectionStart = Len(myFormLibrary.myFBFormulaWindow.Text) + 1

                'Moves the cursor after the inserted cell reference
                pos = pos + myLength
                ' The caret ends right after the inserted address, 3 in the example above,
                ' whatever the earlier lines did to it.
                myFormLibrary.myFBFormulaWindow.SelectionStart = pos

                myString = myBlank

            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, _
            MessageBoxIcon.Error)
            myWord.ScreenUpdating = True
        End Try

    End Sub

End Module
