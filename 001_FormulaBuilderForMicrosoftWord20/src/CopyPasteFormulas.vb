Imports Microsoft.Office.Interop.Word

Module CopyPasteFormulas

    ''' <summary>
    ''' Copy fills this shared state and paste reads it. It stays in place until the next copy, so
    ''' one copy can be pasted many times.
    ''' </summary>
    Dim CopiedFieldFormula() As String
    Dim PastedFieldFormula() As String
    Dim PastedFieldFormat() As Object
    Dim PastedFieldRow() As Integer
    Dim PastedFieldColumn() As Integer
    Dim CopiedRowCells As Integer
    Dim CopiedColumnCells As Integer
    Dim RowColumnArray() As Integer
    Dim FieldFormulaNew() As String
    Dim PastedFieldFormulaStart() As String
    Dim RowColumnCount As Integer
    Dim RowColumnAddress() As Integer
    Dim myMasterCopiedCell As Cells = Nothing
    Dim myCopiedCellsArray() As Cell = Nothing
    Dim mySelection As Selection = Nothing
    Dim myApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application

    Friend Sub CursorInCellTest()

        Dim mymsg As String
        mymsg = "You selection must be within a table" & vbCr & _
        "to use this option.  Please make a " & vbCr & _
        "selection in a table and try again."

        MessageBox.Show(mymsg, "Invalid Selection", _
           MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Copies the formulas in each cell in the selection by individual cell
    ''' and parses each cell formula by operation.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub CopyFieldFrom()

        Dim myCopiedCellsTotal As Integer
        Dim primeCell As Integer
        Dim myOperatorPosition As Integer = 0
        Dim myCopiedFieldFormula As String = Nothing

        Try
            ' Clear Clipboard
            My.Computer.Clipboard.Clear()
            ' If the copy stops early below, this stays Nothing and CopyFieldTo falls back to an
            ' ordinary paste.
            myMasterCopiedCell = Nothing
            ' Set Active Selection
            Try
                mySelection = myApp.Selection
            Catch
                myApp.ScreenUpdating = True
            End Try

            ' Check the selection for a table
            If myApp.Selection.Information(WdInformation.wdWithInTable) = False Then

                Try
                    mySelection.Copy()
                Catch
                    MessageBox.Show("Your selection contains nothing to copy.", "Invalid Selection", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myApp.ScreenUpdating = True
                End Try
                Exit Sub
            Else
                ' Copy table entries to Clipboard
                Try
                    mySelection.Copy()
                Catch
                    myApp.ScreenUpdating = True
                End Try
            End If

            ' Initialize and dimension variables
            myCopiedCellsTotal = 0
            ' Set Active Selection
            myMasterCopiedCell = myApp.Selection.Cells
            myCopiedCellsTotal = myMasterCopiedCell.Count
            ' Determine the number of cells copied
            If myCopiedCellsTotal = 1 Then
                CopiedRowCells = 1
                CopiedColumnCells = 1
            Else
                ' The selection is treated as a rectangle spanning its first and last cell.
                CopiedRowCells = myMasterCopiedCell(myCopiedCellsTotal).RowIndex - myMasterCopiedCell(1).RowIndex + 1
                CopiedColumnCells = myMasterCopiedCell(myCopiedCellsTotal).ColumnIndex - myMasterCopiedCell(1).ColumnIndex + 1
            End If
            ' The arrays are used from index 1, and slot 0 is never set.
            ReDim CopiedFieldFormula(myCopiedCellsTotal)
            ReDim PastedFieldFormula(myCopiedCellsTotal)
            ReDim PastedFieldFormat(myCopiedCellsTotal)
            ReDim PastedFieldRow(myCopiedCellsTotal)
            ReDim PastedFieldColumn(myCopiedCellsTotal)
            ReDim myCopiedCellsArray(myCopiedCellsTotal)
            myOperatorPosition = 0
            primeCell = 0

            ' Copy & save all the field formulas in the selected cells
            For primeCell = 1 To myCopiedCellsTotal

                ' Get the field text
                If myMasterCopiedCell(primeCell).Range.Fields.Count = 1 Then

                    ' Parses the field formulas in the selected cells
                    ' Save the field formula into an array by cell
                    CopiedFieldFormula(primeCell) = myMasterCopiedCell(primeCell).Range.Fields(1).Code.Text
                    ' Only the first backslash splits the formula from its switch.
                    myOperatorPosition = InStr(CopiedFieldFormula(primeCell), "\")
                    If myOperatorPosition > 0 Then
                        PastedFieldFormula(primeCell) = Trim(Mid$(CopiedFieldFormula(primeCell), 1, myOperatorPosition - 1))
                        ' This assumes the switch is written as \# "format" with one trailing
                        ' character. The start skips the backslash, the switch letter, the space
                        ' and the opening quote, and the length drops the closing quote and the
                        ' last character. For =A1 \# "0.00" plus a trailing space (14 characters,
                        ' backslash at 5), it reads 4 characters from position 9, giving 0.00.
                        PastedFieldFormat(primeCell) = Trim(Mid$(CopiedFieldFormula(primeCell), myOperatorPosition + 4, Len(CopiedFieldFormula(primeCell)) - (myOperatorPosition + 5)))
                        PastedFieldRow(primeCell) = myMasterCopiedCell(primeCell).RowIndex
                        PastedFieldColumn(primeCell) = myMasterCopiedCell(primeCell).ColumnIndex
                        myCopiedCellsArray(primeCell) = myMasterCopiedCell(primeCell)
                    Else
                        PastedFieldFormula(primeCell) = Trim(CopiedFieldFormula(primeCell))
                        PastedFieldFormat(primeCell) = ""
                        PastedFieldRow(primeCell) = myMasterCopiedCell(primeCell).RowIndex
                        PastedFieldColumn(primeCell) = myMasterCopiedCell(primeCell).ColumnIndex
                        myCopiedCellsArray(primeCell) = myMasterCopiedCell(primeCell)
                    End If
                Else
                    ' Cells with no field or more than one field are kept as plain text,
                    ' end-of-cell marker included. An empty PastedFieldFormula marks them for the
                    ' paste step.
                    CopiedFieldFormula(primeCell) = myMasterCopiedCell(primeCell).Range.Text
                    PastedFieldFormula(primeCell) = ""
                    PastedFieldFormat(primeCell) = ""
                    PastedFieldRow(primeCell) = myMasterCopiedCell(primeCell).RowIndex
                    PastedFieldColumn(primeCell) = myMasterCopiedCell(primeCell).ColumnIndex
                    myCopiedCellsArray(primeCell) = myMasterCopiedCell(primeCell)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches all the calculated field formulas to the targeted cell and manages the processing of the copied formulas.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub CopyFieldTo()

        Dim PastedRowCells As Integer = 0
        Dim PrimeRowCells As Integer
        Dim PrimeColumnCells As Integer
        Dim PastedColumnCells As Integer = 0
        Dim CopiedCellsIncrement As Integer
        Dim myCopiedCellsInc2 As Integer
        Dim myPastedRowIncrement As Integer = 0
        Dim myPastedColumnIncrement As Integer = 0
        Dim myPastedTable As Table = Nothing
        Dim myPastedRange As Cells = Nothing
        Dim myPastedCell As Cell = Nothing
        Dim myPastedRowTotal As Integer = 0
        Dim myPastedColumnTotal As Integer = 0
        Dim myPastedCellsTotal As Integer = 0
        Dim myCopiedCellExtended As Integer = 0
        Dim myPastedColumnPosition As Integer = 0
        Dim myPastedRowPosition As Integer = 0
        Dim ptbPastedRowCellSplit As Integer = 0
        Dim ptbPastedColumnCellSplit As Integer = 0
        Dim CopyTo1 As Integer = 0
        Dim CopyTo2 As Integer = 0
        Dim myBlankCellCount As Integer = 0
        Dim myProgressBarTotal As Integer
        Dim myProgressForm As ProgressForm = Nothing

        Try
            ' Outside a table this is an ordinary paste.
            If myApp.Selection.Information(WdInformation.wdWithInTable) = False Then

                Try
                    ' Paste.
                    mySelection.Paste()
                    Exit Sub
                    ' Let the user know that they're not in a table
                Catch
                    If myMasterCopiedCell Is Nothing Then
                        Try
                            mySelection.Paste()
                        Catch
                            MessageBox.Show("Unable to paste outside the table", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            myApp.ScreenUpdating = True
                            Exit Sub
                        End Try
                        myApp.ScreenUpdating = True
                    Else
                        MessageBox.Show("There is nothing to paste", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        myApp.ScreenUpdating = True
                    End If
                    Exit Sub
                End Try
            End If

            ' The last copy was not taken from a table, so an ordinary paste is used.
            If myMasterCopiedCell Is Nothing Then
                Try
                    mySelection.Paste()
                    Exit Sub
                Catch
                    MessageBox.Show("There is nothing to paste", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myApp.ScreenUpdating = True
                    Exit Sub
                End Try
            End If

            ' Set Active Selection
            myPastedTable = myApp.Selection.Tables(1)
            myPastedRange = myApp.Selection.Cells
            myPastedColumnPosition = myPastedRange(1).ColumnIndex
            myPastedRowPosition = myPastedRange(1).RowIndex
            myPastedColumnTotal = myPastedTable.Columns.Count
            myPastedRowTotal = myPastedTable.Rows.Count
            myPastedCellsTotal = myPastedRange.Count
            ' Determine the number of cells pasted
            If myPastedCellsTotal = 1 Then
                ptbPastedRowCellSplit = 1
                ptbPastedColumnCellSplit = 1
            Else
                ptbPastedRowCellSplit = myPastedRange(myPastedCellsTotal).RowIndex - myPastedRange(1).RowIndex + 1
                ptbPastedColumnCellSplit = myPastedRange(myPastedCellsTotal).ColumnIndex - myPastedRange(1).ColumnIndex + 1
            End If

            ' Paste within table
            If myPastedColumnPosition + CopiedColumnCells - 1 <= myPastedColumnTotal AndAlso myPastedRowPosition + CopiedRowCells - 1 <= myPastedRowTotal Then

                ' Parse the table to check the cells before pasting
                CopyTo1 = 0
                CopyTo2 = 0
                myBlankCellCount = 0
                ' Parse the table cells before pasting and keep track of cells that contain data
                For CopyTo1 = 0 To CopiedColumnCells - 1
                    For CopyTo2 = 0 To CopiedRowCells - 1
                        ' An empty Word cell's Range.Text is only the two-character end-of-cell
                        ' marker, so anything longer means the cell holds content.
                        ' myBlankCellCount counts those cells.
                        If Len(myPastedTable.Cell(myPastedRowPosition + CopyTo2, myPastedColumnPosition + CopyTo1).Range.Text) > 2 Then
                            myBlankCellCount = myBlankCellCount + 1
                        End If
                    Next CopyTo2
                Next CopyTo1

                ' If the cells aren't clear then ask the user if they want to continue
                If myBlankCellCount > 0 Then
                    Dim CellsNotClear As String = "Not all cells are empty." & vbCr & _
                    " Do you want to continue?'"
                    Dim YesNoResult As System.Windows.Forms.DialogResult = MessageBox.Show(CellsNotClear, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If YesNoResult = System.Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            Else
                Dim availablecells As String = "The selected paste range does not have" & vbCr &
                "enough cells to recieve the copied data." & vbCr &
                "Please copy a range that will fit the target" & vbCr &
                "or select a different range to paste your data."
                MessageBox.Show(availablecells, "Notice", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Every exit from here on passes through the lines that turn screen updating back on,
            ' either at the end or in the Catch.
            myApp.ScreenUpdating = False

            ' Calculate the number of times to loop
            PastedColumnCells = Int(ptbPastedColumnCellSplit / CopiedColumnCells)
            PastedRowCells = Int(ptbPastedRowCellSplit / CopiedRowCells)
            ' If the paste range is too small then default to 1
            If PastedColumnCells < 1 Then PastedColumnCells = 1
            If PastedRowCells < 1 Then PastedRowCells = 1
            PrimeColumnCells = 1
            ' Call progress Form and set next GUI target location
            myProgressForm = New ProgressForm
            myProgressBarTotal = 0
            ' Calculate the progress indicator maximum value
            myProgressBarTotal = PastedColumnCells * CopiedColumnCells * (PastedRowCells * CopiedRowCells)
            ' Reset the progress value
            myProgressForm.ProgressBar1.Value = 0
            ' Set Progress bar maximum value
            myProgressForm.ProgressBar1.Maximum = myProgressBarTotal
            ' Only show the form if the number of cells is more than four (4)
            If myProgressBarTotal > 4 Then myProgressForm.Show()

            For PrimeColumnCells = 1 To PastedColumnCells

                PrimeRowCells = 1
                For PrimeRowCells = 1 To PastedRowCells

                    ' Calculate the next cell to calculate & paste the formula in
                    myPastedRowIncrement = CopiedRowCells * (PrimeRowCells - 1)
                    myPastedColumnIncrement = CopiedColumnCells * (PrimeColumnCells - 1)
                    CopiedCellsIncrement = 1
                    ' Parse the copied cells one by one and select the corresponding
                    ' pasted cell to copy to
                    For CopiedCellsIncrement = 1 To CopiedColumnCells
                        myCopiedCellsInc2 = 1
                        For myCopiedCellsInc2 = 1 To CopiedRowCells
                            ' The cell is selected because ProcessAFormula and the formatting
                            ' lines below act on the Selection.
                            myPastedTable.Cell(myPastedRowPosition + myCopiedCellsInc2 - 1 + myPastedRowIncrement, myPastedColumnPosition + CopiedCellsIncrement - 1 + myPastedColumnIncrement).Select()

                            ' Set the location of where the next pasted cell is
                            myPastedCell = myApp.Selection.Cells(1)
                            ' Set the array number of the copied cell
                            myCopiedCellExtended = (myCopiedCellsInc2 * CopiedColumnCells) - CopiedColumnCells + CopiedCellsIncrement

                            ' Clear the cell and paste the blank values if the cell is blank
                            If PastedFieldFormula(myCopiedCellExtended) = "" Then
                                ' This drops the two-character end-of-cell marker kept in the
                                ' copied text.
                                myPastedCell.Range.Text = Left(CopiedFieldFormula(myCopiedCellExtended), Len(CopiedFieldFormula(myCopiedCellExtended)) - 2)
                                ' Paste the formatting of the copied cells into the pasted cells; border and fill
                                myApp.Selection.Cells(1).Select()
                                ' Formatting is read from the live source cells at paste time, so
                                ' it reflects their state now, not at copy time.
                                myApp.Selection.Cells(1).Borders = myCopiedCellsArray(myCopiedCellExtended).Borders
                                myApp.Selection.Cells(1).Range.Font = myCopiedCellsArray(myCopiedCellExtended).Range.Font
                                myApp.Selection.Cells(1).Shading.BackgroundPatternColor = myCopiedCellsArray(myCopiedCellExtended).Shading.BackgroundPatternColor
                                myApp.Selection.Cells(1).Shading.ForegroundPatternColor = myCopiedCellsArray(myCopiedCellExtended).Shading.ForegroundPatternColor
                                myApp.Selection.Cells(1).Shading.Texture = myCopiedCellsArray(myCopiedCellExtended).Shading.Texture
                                myProgressForm.ProgressBar1.Value += 1

                            Else

                                ' Calculate new formula and position in table and paste formula and formatting into cell 
                                ProcessAFormula(PastedFieldFormula(myCopiedCellExtended), PastedFieldRow(myCopiedCellExtended), PastedFieldColumn(myCopiedCellExtended), PastedFieldFormat(myCopiedCellExtended), myPastedCell, myCopiedCellsArray(myCopiedCellExtended))
                                ' Increment the progress indicator
                                myProgressForm.ProgressBar1.Value += 1

                            End If

                        Next myCopiedCellsInc2
                    Next CopiedCellsIncrement
                Next PrimeRowCells
            Next PrimeColumnCells

            ' Close the progress form and end pasting
            myProgressForm.Close()
            myApp.ScreenUpdating = True

        Catch ex As Exception
            If myProgressForm IsNot Nothing Then myProgressForm.Close()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' This rewrites each reference in the copied formula by the shift between its source cell and
    ''' the pasted cell, then reinserts the field with its format and copies the source cell's
    ''' borders, font and shading. The row and column arrive as strings and are converted
    ''' implicitly.
    ''' </summary>
    Friend Sub ProcessAFormula(ByVal myFieldFormula1 As String, ByVal myRowNumber1 As String, _
        ByVal myColumnNumber1 As String, ByVal myFieldFormat1 As Object, ByVal myPastedCell1 As Cell, ByVal myCopiedCellRange1 As Cell)

        Dim myPastedCellColumnPos1 As Integer
        Dim myPastedCellRowPos1 As Integer
        Dim myNewFieldCellRow1 As Integer = 0
        Dim myNewFieldCellCol1 As Integer = 0
        Dim myNewFieldFormula1 As String = Nothing
        Dim myCum1 As Double = 0
        Dim IncCx2 As Integer = 0
        Dim myReplaceFieldFormula As String = Nothing
        Dim myPastedTable As Table
        Dim myADDlength1, myFirstCharOrd1, mySecondCharOrd1 As Integer
        Dim myFirstChar1, mySecondChar1 As String

        Try

            ' Parse out field formula
            ParseFieldFormula(myFieldFormula1)
            ' Save field formula
            myReplaceFieldFormula = Trim(myFieldFormula1)
            ' Determine the column postion of the pasted cell
            myPastedCellColumnPos1 = myPastedCell1.ColumnIndex
            ' Dtermine the row position of the pasted cell
            myPastedCellRowPos1 = myPastedCell1.RowIndex
            ' Calculate the row and column offsets of the pasted cell
            myNewFieldCellCol1 = myPastedCellRowPos1 - myRowNumber1
            myNewFieldCellRow1 = myPastedCellColumnPos1 - myColumnNumber1
            IncCx2 = 1
            myADDlength1 = 0
            ' Process each cell reference of the formula
            For IncCx2 = 1 To RowColumnCount
                ' Reset all values
                myFirstChar1 = Nothing
                mySecondChar1 = Nothing
                myCum1 = 0
                myFirstCharOrd1 = 0
                mySecondCharOrd1 = 0

                ' Determine if the cell array is a single letter or double
                If RowColumnAddress(IncCx2) = 2 Then
                    ' Two letter row position determined
                    myFirstCharOrd1 = Asc(Mid(FieldFormulaNew(IncCx2), 1, 1))
                    ' Convert first letter of the array into a number and save to a string
                    If myFirstCharOrd1 < 97 Then
                        myFirstCharOrd1 = myFirstCharOrd1 - 64
                    Else
                        myFirstCharOrd1 = myFirstCharOrd1 - 96
                    End If
                    ' Convert the second letter of the array into a number and save to a string
                    mySecondCharOrd1 = Asc(Mid(FieldFormulaNew(IncCx2), 2, 1))
                    ' Convert second letter of the array into a number and save to a string
                    If mySecondCharOrd1 < 97 Then
                        mySecondCharOrd1 = mySecondCharOrd1 - 64
                    Else
                        mySecondCharOrd1 = mySecondCharOrd1 - 96
                    End If
                Else
                    ' Convert second letter of the array into a number and save to a string
                    mySecondCharOrd1 = Asc(Mid(FieldFormulaNew(IncCx2), 1, 1))
                    ' Convert second letter of the array into a number and save to a string
                    If mySecondCharOrd1 < 97 Then
                        mySecondCharOrd1 = mySecondCharOrd1 - 64
                    Else
                        mySecondCharOrd1 = mySecondCharOrd1 - 96
                    End If
                End If
                If myFirstCharOrd1 = 0 Then
                    ' Add the column number to the copied cell's letter location equivelant to get new location
                    myCum1 = mySecondCharOrd1 + myNewFieldCellRow1
                    ' Create a new formula letter by converting the number backt to a letter
                    If myCum1 < 27 Then
                        ' Columns 1 to 26 fit in one letter, and Chr(n + 64) maps 1 to A. In the
                        ' line below, + binds tighter than &, so the row shift is added to the
                        ' digits before they are joined to the letter: A2 with a row shift of 2
                        ' becomes A4.
                        mySecondChar1 = Chr(myCum1 + 64)
                        ' Save new field formula by combining new letter and number
                        myNewFieldFormula1 = mySecondChar1 & CDbl(Right(FieldFormulaNew(IncCx2), Len(FieldFormulaNew(IncCx2)) - RowColumnAddress(IncCx2))) + myNewFieldCellCol1
                    Else
                        ' When a single-letter column moves past Z, the result is rebuilt as two
                        ' letters. Z (26) shifted by 2 gives 28, and the first letter is A
                        ' (Int(27/26) = 1) and the second is B, so the result is AB.
                        myFirstCharOrd1 = Int((myCum1 - 1) / 26)
                        myCum1 = (myFirstCharOrd1 * 26) + mySecondCharOrd1 + myNewFieldCellRow1
                        myFirstChar1 = Chr(myFirstCharOrd1 + 64)
                        mySecondChar1 = Chr(myCum1 - (Int((myCum1 - 1) / 26) * 26) + 64)
                        myNewFieldFormula1 = myFirstChar1 & mySecondChar1 & CDbl(Right(FieldFormulaNew(IncCx2), Len(FieldFormulaNew(IncCx2)) - RowColumnAddress(IncCx2))) + myNewFieldCellCol1
                    End If
                Else
                    ' Two letters are read as first*26 + second, so AA is 27, and the sum is then
                    ' split back into two letters.
                    myCum1 = (myFirstCharOrd1 * 26) + mySecondCharOrd1 + myNewFieldCellRow1
                    myFirstChar1 = If(myCum1 < 27, "", Chr(Int((myCum1 - 1) / 26) + 64))
                    mySecondChar1 = Chr(myCum1 - (Int((myCum1 - 1) / 26) * 26) + 64)
                    myNewFieldFormula1 = myFirstChar1 & mySecondChar1 & CDbl(Right(FieldFormulaNew(IncCx2), Len(FieldFormulaNew(IncCx2)) - RowColumnAddress(IncCx2))) + myNewFieldCellCol1
                End If

                If IncCx2 = 1 Then
                    myADDlength1 = 0
                End If
                ' Calculate the initial letter placement in the formula and replace the variable
                ' length word
                RowColumnArray(IncCx2) = RowColumnArray(IncCx2) + myADDlength1
                myReplaceFieldFormula = Left(myReplaceFieldFormula, RowColumnArray(IncCx2) - 1) & myNewFieldFormula1 & _
                Right(myReplaceFieldFormula, Len(myReplaceFieldFormula) - RowColumnArray(IncCx2) + 1 - Len(PastedFieldFormulaStart(IncCx2)))
                ' Save the length of the old word for future referencw as starting placement
                myADDlength1 = myADDlength1 + Len(myNewFieldFormula1) - Len(PastedFieldFormulaStart(IncCx2))
                ' Save the length of the word for future reference for starting word location of next word
                PastedFieldFormulaStart(IncCx2) = myNewFieldFormula1

            Next

            ' Cells were replaced, now replace the old cell reference with a new cell reference and save the new field
            myPastedTable = myApp.Selection.Tables(1)
            myPastedTable.Cell(myPastedCellRowPos1, myPastedCellColumnPos1).Select()
            ' The cell is cleared first so the new field replaces what was there. When the copied
            ' field had no switch, the format is an empty string.
            myApp.Selection.Delete()
            ' Paste the field formula to the selected cell
            myApp.Selection.InsertFormula(Trim(myReplaceFieldFormula), myFieldFormat1)
            ' Paste the formatting of the copied cells into the pasted cells; border and fill
            myApp.Selection.Cells(1).Select()
            myApp.Selection.Cells(1).Borders = myCopiedCellRange1.Borders
            myApp.Selection.Cells(1).Range.Font = myCopiedCellRange1.Range.Font
            myApp.Selection.Cells(1).Shading.BackgroundPatternColor = myCopiedCellRange1.Shading.BackgroundPatternColor
            myApp.Selection.Cells(1).Shading.ForegroundPatternColor = myCopiedCellRange1.Shading.ForegroundPatternColor
            myApp.Selection.Cells(1).Shading.Texture = myCopiedCellRange1.Shading.Texture

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' This finds cell references made of one or two letters followed by one to three digits. It
    ''' records each reference's text, its start position and its letter count in module arrays that
    ''' ProcessAFormula reads right after.
    ''' </summary>
    Private Sub ParseFieldFormula(ByVal myFieldFormula2 As String)

        Dim myDataLength As Integer
        Dim myCount12 As Integer
        Dim myfieldtext2 As String
        Dim LineFeedChr() As String = Nothing
        Dim mySplitData() As String = Nothing
        Dim LineFeedPos() As Integer
        Dim SpacePos() As Integer

        Try

            ' Parse out field formula
            myfieldtext2 = myFieldFormula2
            ' Determine the number of charaters in the field
            myDataLength = Len(myfieldtext2)
            myCount12 = 1
            ' The extra 5 slots let the look-ahead below read up to five places past the last
            ' character. Unfilled slots are Nothing, which compares equal to Nothing in the tests,
            ' so the end of the text counts like an "Other" character.
            ReDim LineFeedChr(myDataLength + 5)
            ReDim LineFeedPos(myDataLength + 5)
            ReDim SpacePos(myDataLength)
            ReDim mySplitData(myDataLength + 5)
            ReDim FieldFormulaNew(myDataLength)
            ReDim PastedFieldFormulaStart(myDataLength)
            ReDim RowColumnAddress(myDataLength)
            ReDim RowColumnArray(myDataLength)

            ' Parse the field formula into an array by each character
            For myCount12 = 1 To myDataLength
                ' Process each character of the formula by position in the words
                LineFeedChr(myCount12) = Mid(myfieldtext2, myCount12, 1)
                ' Find the ordinal value of the charater being evaluated
                LineFeedPos(myCount12) = Asc(LineFeedChr(myCount12))
                SpacePos(myCount12) = myCount12
                ' CHECK THE CHARACTER TO SEE IF THE WORD IS A COMMAND OR A NUMBER AND ADD IT TO THE ARRAY

                If (LineFeedPos(myCount12) >= 97 And LineFeedPos(myCount12) <= 122) Or (LineFeedPos(myCount12) >= 65 And LineFeedPos(myCount12) <= 90) Then
                    mySplitData(myCount12) = "Alpha"
                ElseIf LineFeedPos(myCount12) >= 48 And LineFeedPos(myCount12) <= 57 Then
                    mySplitData(myCount12) = "Numeric"
                Else
                    mySplitData(myCount12) = "Other"
                End If
            Next

            myCount12 = 1
            ' RowColumnCount is the next free slot while scanning.
            RowColumnCount = 1

            ' Build the field formula
            For myCount12 = 1 To myDataLength

                ' Evaluate the character string sequence and compile it into a command work
                If (myCount12 = 1 Or mySplitData(myCount12 - 1) = "Other") AndAlso mySplitData(myCount12) = "Alpha" Then

                    If mySplitData(myCount12 + 1) = "Numeric" Then

                        If (mySplitData(myCount12 + 1) = "Numeric") And (mySplitData(myCount12 + 2) = "Numeric") And (mySplitData(myCount12 + 3) = "Numeric") And ((mySplitData(myCount12 + 4) = "Other") Or (mySplitData(myCount12 + 4) = Nothing)) Then
                            FieldFormulaNew(RowColumnCount) = LineFeedChr(myCount12) & LineFeedChr(myCount12 + 1) & LineFeedChr(myCount12 + 2) & LineFeedChr(myCount12 + 3)
                            RowColumnArray(RowColumnCount) = SpacePos(myCount12)
                            RowColumnAddress(RowColumnCount) = 1
                            RowColumnCount = RowColumnCount + 1

                        ElseIf (mySplitData(myCount12 + 1) = "Numeric") And (mySplitData(myCount12 + 2) = "Numeric") And ((mySplitData(myCount12 + 3) = "Other") Or (mySplitData(myCount12 + 3) = Nothing)) Then
                            FieldFormulaNew(RowColumnCount) = LineFeedChr(myCount12) & LineFeedChr(myCount12 + 1) & LineFeedChr(myCount12 + 2)
                            RowColumnArray(RowColumnCount) = SpacePos(myCount12)
                            RowColumnAddress(RowColumnCount) = 1
                            RowColumnCount = RowColumnCount + 1

                        ElseIf (mySplitData(myCount12 + 1) = "Numeric") And ((mySplitData(myCount12 + 2) = "Other") Or (mySplitData(myCount12 + 2) = Nothing)) Then
                            FieldFormulaNew(RowColumnCount) = LineFeedChr(myCount12) & LineFeedChr(myCount12 + 1)
                            RowColumnArray(RowColumnCount) = SpacePos(myCount12)
                            RowColumnAddress(RowColumnCount) = 1
                            RowColumnCount = RowColumnCount + 1

                        End If
                    ElseIf mySplitData(myCount12 + 1) = "Alpha" Then
                        If (mySplitData(myCount12 + 2) = "Numeric") And (mySplitData(myCount12 + 3) = "Numeric") And (mySplitData(myCount12 + 4) = "Numeric") And ((mySplitData(myCount12 + 5) = "Other") Or (mySplitData(myCount12 + 5) = Nothing)) Then
                            FieldFormulaNew(RowColumnCount) = LineFeedChr(myCount12) & LineFeedChr(myCount12 + 1) & LineFeedChr(myCount12 + 2) & LineFeedChr(myCount12 + 3) & LineFeedChr(myCount12 + 4)
                            RowColumnArray(RowColumnCount) = SpacePos(myCount12)
                            RowColumnAddress(RowColumnCount) = 2
                            RowColumnCount = RowColumnCount + 1

                        ElseIf (mySplitData(myCount12 + 2) = "Numeric") And (mySplitData(myCount12 + 3) = "Numeric") And ((mySplitData(myCount12 + 4) = "Other") Or (mySplitData(myCount12 + 4) = Nothing)) Then
                            FieldFormulaNew(RowColumnCount) = LineFeedChr(myCount12) & LineFeedChr(myCount12 + 1) & LineFeedChr(myCount12 + 2) & LineFeedChr(myCount12 + 3)
                            RowColumnArray(RowColumnCount) = SpacePos(myCount12)
                            RowColumnAddress(RowColumnCount) = 2
                            RowColumnCount = RowColumnCount + 1

                        ElseIf (mySplitData(myCount12 + 2) = "Numeric") And ((mySplitData(myCount12 + 3) = "Other") Or (mySplitData(myCount12 + 3) = Nothing)) Then
                            FieldFormulaNew(RowColumnCount) = LineFeedChr(myCount12) & LineFeedChr(myCount12 + 1) & LineFeedChr(myCount12 + 2)
                            RowColumnArray(RowColumnCount) = SpacePos(myCount12)
                            RowColumnAddress(RowColumnCount) = 2
                            RowColumnCount = RowColumnCount + 1

                        End If
                    End If
                End If

                ' This keeps the original text of the latest reference, which ProcessAFormula uses
                ' as the old length when it replaces that reference.
                If RowColumnCount > 1 Then
                    PastedFieldFormulaStart(RowColumnCount - 1) = FieldFormulaNew(RowColumnCount - 1)
                End If
            Next

            ' This turns the next free slot into a count, which is 0 when the formula has no
            ' references.
            RowColumnCount = RowColumnCount - 1

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

End Module
