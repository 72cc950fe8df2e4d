' Builds Word table formulas and formats table cells through one Word Application object, taken
' from the add-in when the module is first used. ProcessSelectedCells is the entry point for
' formulas: it asks for confirmation when any selected cell already holds text, then sends each
' cell to ProcessVerticalCell. That routine decides whether the values above or to the left form a
' run, and InsertVerticalFormula or InsertHorizontalFormula measure that run, build the field
' formula from settings and insert it. The direction found for one cell is kept in module flags
' and reused for the remaining selected cells. After each insertion, InsertBookmarks re-creates
' any pending bookmark names around the new formula and clears that pending state. Other routines
' set or clear bottom borders across a selection, insert a landscape section, resolve the install
' path from the registry and fill Labels from resources.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop.Word
Imports WordApp = Microsoft.Office.Interop.Word.Application

Friend Module TableFormulaModule
    ''' <summary>
    ''' Set only by LoadInstallPath, from one of two registry keys or, failing both, from one of two
    ''' decoded fallback strings chosen by LicenseModule.ActivationState.
    ''' </summary>
    Friend InstallPath As String
    ''' <summary>
    ''' VB bounds are inclusive, so this is a 4 by 9 grid of 36 strings, filled in full by
    ''' InitLabels.
    ''' </summary>
    Friend Labels(3, 8) As String
    ''' <summary>
    ''' Every routine here works on this one Application and on its current Selection, so each call
    ''' acts on wherever the user's cursor is in Word.
    ''' </summary>
    Private _wordApp As WordApp = AddInAccessor.GetAddIn().GetApplication()
    ''' <summary>
    ''' _isVertical and _isHorizontal carry the direction chosen for one cell to the next cell in
    ''' ProcessSelectedCells; _followsSums records whether the run being summed is made of formula
    ''' fields instead of plain values.
    ''' </summary>
    Private _isHorizontal, _isVertical, _followsSums As Boolean
    ''' <summary>
    ''' _hasBookmarks gates InsertBookmarks: when False that routine returns without touching the
    ''' document.
    ''' </summary>
    Friend IsRunning, _hasBookmarks As Boolean
    ''' <summary>
    ''' Number of leading slots in _bookmarkNames that InsertBookmarks reads; it must not exceed the
    ''' array length, or indexing fails and the error is reported through the Catch.
    ''' </summary>
    Friend _bookmarkCount As Integer = 0
    Friend _bookmarkNames() As String = Nothing

    ''' <summary>
    ''' Gives the bottom border of every selected table cell a double 0.25 pt line; outside a table
    ''' it shows the table error from TableState and returns without changes.
    ''' </summary>
    Friend Sub ApplyDoubleBorders()
        Dim startRow, startColumn, endRow, endColumn, cellIndex, cellCount As Single
        Dim columnIndex, rowIndex As Integer
        Try
            startRow = 0 : startColumn = 0 : endRow = 0 : endColumn = 0 : cellCount = 0 : cellIndex = 0
            If _wordApp.Selection.Information(WdInformation.wdWithInTable) = False Then
                TableState.InsertFormula_TableErrorChk()
                Exit Sub
            End If
            _wordApp.Selection.Range.Select()
            ' The first and last selected cells give the corners of the selected rectangle; the
            ' loops below only use them to decide how many cells to visit.
            cellCount = _wordApp.Selection.Cells.Count
            startRow = _wordApp.Selection.Cells(1).RowIndex
            startColumn = _wordApp.Selection.Cells(1).ColumnIndex
            endRow = _wordApp.Selection.Cells(cellCount).RowIndex
            endColumn = _wordApp.Selection.Cells(cellCount).ColumnIndex
            cellIndex = 0
            ' Screen updates are suspended while borders change one cell at a time and turned back
            ' on both after the loops and in the Catch, so a failure does not leave Word frozen.
            _wordApp.ScreenUpdating = False
            ' cellIndex advances once per row and column position regardless of the loop
            ' variables, so a selection spanning rows 2 to 4 and columns 1 to 2 visits
            ' Selection.Cells(1) to Selection.Cells(6). If the rectangle holds more positions than
            ' Cells.Count, as with merged cells, the index passes the end, the call throws and the
            ' Catch reports it.
            For columnIndex = startColumn To endColumn
                For rowIndex = startRow To endRow
                    cellIndex = cellIndex + 1
                    With _wordApp.Selection.Cells(cellIndex).Borders(WdBorderType.wdBorderBottom)
                        .LineStyle = WdLineStyle.wdLineStyleDouble
                        .LineWidth = WdLineWidth.wdLineWidth025pt
                    End With
                Next
            Next
            _wordApp.ScreenUpdating = True
        Catch ex As Exception
            ' Every routine in this module reports failures this way: the exception text in a
            ' message box with a decoded caption, then screen updating turned back on.
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Same walk as ApplyDoubleBorders, but with a single 0.25 pt bottom line on each visited cell.
    ''' </summary>
    Friend Sub ApplySingleBorders()
        Dim startRow, startColumn, endRow, endColumn, cellIndex, cellCount As Single
        Dim columnIndex, rowIndex As Integer
        Try
            startRow = 0 : startColumn = 0 : endRow = 0 : endColumn = 0 : cellCount = 0 : cellIndex = 0
            If _wordApp.Selection.Information(WdInformation.wdWithInTable) = False Then
                TableState.InsertFormula_TableErrorChk()
                Exit Sub
            End If
            _wordApp.Selection.Range.Select()
            cellCount = _wordApp.Selection.Cells.Count
            startRow = _wordApp.Selection.Cells(1).RowIndex
            startColumn = _wordApp.Selection.Cells(1).ColumnIndex
            endRow = _wordApp.Selection.Cells(cellCount).RowIndex
            endColumn = _wordApp.Selection.Cells(cellCount).ColumnIndex
            cellIndex = 0
            _wordApp.ScreenUpdating = False
            For columnIndex = startColumn To endColumn
                For rowIndex = startRow To endRow
                    cellIndex = cellIndex + 1
                    With _wordApp.Selection.Cells(cellIndex).Borders(WdBorderType.wdBorderBottom)
                        .LineStyle = WdLineStyle.wdLineStyleSingle
                        .LineWidth = WdLineWidth.wdLineWidth025pt
                    End With
                Next
            Next
            _wordApp.ScreenUpdating = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Same walk as ApplyDoubleBorders, but it sets the bottom line style to none and leaves the
    ''' line width unchanged.
    ''' </summary>
    Friend Sub ClearBorders()
        Dim startRow, startColumn, endRow, endColumn, cellIndex, cellCount As Single
        Dim columnIndex, rowIndex As Integer
        Try
            startRow = 0 : startColumn = 0 : endRow = 0 : endColumn = 0 : cellCount = 0 : cellIndex = 0
            If _wordApp.Selection.Information(WdInformation.wdWithInTable) = False Then
                TableState.InsertFormula_TableErrorChk()
                Exit Sub
            End If
            _wordApp.Selection.Range.Select()
            cellCount = _wordApp.Selection.Cells.Count
            startRow = _wordApp.Selection.Cells(1).RowIndex
            startColumn = _wordApp.Selection.Cells(1).ColumnIndex
            endRow = _wordApp.Selection.Cells(cellCount).RowIndex
            endColumn = _wordApp.Selection.Cells(cellCount).ColumnIndex
            cellIndex = 0
            _wordApp.ScreenUpdating = False
            For columnIndex = startColumn To endColumn
                For rowIndex = startRow To endRow
                    cellIndex = cellIndex + 1
                    With _wordApp.Selection.Cells(cellIndex).Borders(WdBorderType.wdBorderBottom)
                        .LineStyle = WdLineStyle.wdLineStyleNone
                    End With
                Next
            Next
            _wordApp.ScreenUpdating = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Inside a table it only shows an information message, since no section break is inserted
    ''' there; elsewhere it asks a Yes/No question and on Yes inserts a landscape section at the
    ''' cursor.
    ''' </summary>
    Friend Sub InsertLandscapeBreak()
        Dim message, caption, question As String
        Dim answer As DialogResult
        Dim questionCaption As String
        Try
            If _wordApp.Selection.Information(WdInformation.wdWithInTable) Then
                ' When forms are reused the active form is always on top, which would hide the
                ' message box, so TopMost is dropped for the dialog and restored afterwards.
                If MenuAction._reuseOpenForms Then myFormLibrary.FRTActiveForm.TopMost = False
                message = ResourceDecoder.DecryptString(708607165)
                caption = ResourceDecoder.DecryptString(708584957)
                MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If MenuAction._reuseOpenForms Then myFormLibrary.FRTActiveForm.TopMost = True
            Else
                If MenuAction._reuseOpenForms Then myFormLibrary.FRTActiveForm.TopMost = False
                question = ResourceDecoder.DecryptString(708607084)
                questionCaption = ResourceDecoder.DecryptString(708585161)
                answer = MessageBox.Show(question, questionCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If MenuAction._reuseOpenForms Then myFormLibrary.FRTActiveForm.TopMost = True
                If answer = DialogResult.No Then Exit Sub
                ' Two consecutive next-page section breaks leave a new section between them, so
                ' the orientation change below touches only that section and not the surrounding
                ' pages.
                _wordApp.Selection.InsertBreak(WdBreakType.wdSectionBreakNextPage)
                _wordApp.Selection.InsertBreak(WdBreakType.wdSectionBreakNextPage)
                _wordApp.Selection.Delete()
                ' Moving up one line puts the insertion point back into the section between the
                ' two breaks before its PageSetup is changed.
                _wordApp.Selection.MoveUp(WdUnits.wdLine, 1)
                _wordApp.Selection.PageSetup.Orientation = WdOrientation.wdOrientLandscape
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Registry.GetValue returns Nothing only when the key itself is missing; a missing value
    ''' yields the third argument instead. The first root that has the key wins, and its value, or
    ''' that default, becomes InstallPath.
    ''' </summary>
    Friend Sub LoadInstallPath()
        Try
            ' The same key name is read twice, once to test and once to assign, so the lookup runs
            ' two registry reads when it succeeds.
            If Microsoft.Win32.Registry.GetValue(ResourceDecoder.DecryptString(708607897) & LicenseModule.RegistrySubKey & ResourceDecoder.DecryptString(708607822), ResourceDecoder.DecryptString(708607865), ResourceDecoder.DecryptString(708584007)) IsNot Nothing Then
                InstallPath = Microsoft.Win32.Registry.GetValue(ResourceDecoder.DecryptString(708607897) & LicenseModule.RegistrySubKey & ResourceDecoder.DecryptString(708607822), ResourceDecoder.DecryptString(708607865), ResourceDecoder.DecryptString(708584007))
                Exit Sub
            ElseIf Microsoft.Win32.Registry.GetValue(ResourceDecoder.DecryptString(708607844) & LicenseModule.RegistrySubKey & ResourceDecoder.DecryptString(708607822), ResourceDecoder.DecryptString(708607865), ResourceDecoder.DecryptString(708584007)) IsNot Nothing Then
                ' Second root tried with the same subkey, value name and default as the first.
                InstallPath = Microsoft.Win32.Registry.GetValue(ResourceDecoder.DecryptString(708607844) & LicenseModule.RegistrySubKey & ResourceDecoder.DecryptString(708607822), ResourceDecoder.DecryptString(708607865), ResourceDecoder.DecryptString(708584007))
                Exit Sub
            ElseIf LicenseModule.ActivationState = ResourceDecoder.DecryptString(708583817) Then
                InstallPath = ResourceDecoder.DecryptString(708607706)
            Else
                InstallPath = ResourceDecoder.DecryptString(708607617)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Fills all 36 slots of Labels from resource ids; a decoding failure stops the fill part way,
    ''' leaving later slots Nothing after the error box.
    ''' </summary>
    Friend Sub InitLabels()
        Try
            Labels(0, 0) = ResourceDecoder.DecryptString(708579687)
            Labels(0, 1) = ResourceDecoder.DecryptString(708607563)
            Labels(0, 2) = ResourceDecoder.DecryptString(708607587)
            Labels(0, 3) = ResourceDecoder.DecryptString(708607517)
            Labels(0, 4) = ResourceDecoder.DecryptString(708607545)
            Labels(0, 5) = ResourceDecoder.DecryptString(708600279)
            Labels(0, 6) = ResourceDecoder.DecryptString(708600311)
            Labels(0, 7) = ResourceDecoder.DecryptString(708600217)
            Labels(0, 8) = ResourceDecoder.DecryptString(708600197)
            ' Some slots share a resource id, for example (1, 0) with (1, 7) and (1, 2) with (1,
            ' 8), so they hold identical text.
            Labels(1, 0) = ResourceDecoder.DecryptString(708590664)
            Labels(1, 1) = ResourceDecoder.DecryptString(708600242)
            Labels(1, 2) = ResourceDecoder.DecryptString(708600252)
            Labels(1, 3) = ResourceDecoder.DecryptString(708600233)
            Labels(1, 4) = ResourceDecoder.DecryptString(708600149)
            Labels(1, 5) = ResourceDecoder.DecryptString(708600128)
            Labels(1, 6) = ResourceDecoder.DecryptString(708600142)
            Labels(1, 7) = ResourceDecoder.DecryptString(708590664)
            Labels(1, 8) = ResourceDecoder.DecryptString(708600252)
            Labels(2, 0) = ResourceDecoder.DecryptString(708600191)
            Labels(2, 1) = ResourceDecoder.DecryptString(708600085)
            Labels(2, 2) = ResourceDecoder.DecryptString(708600079)
            Labels(2, 3) = ResourceDecoder.DecryptString(708600107)
            Labels(2, 4) = ResourceDecoder.DecryptString(708600009)
            Labels(2, 5) = ResourceDecoder.DecryptString(708600041)
            Labels(2, 6) = ResourceDecoder.DecryptString(708599947)
            Labels(2, 7) = ResourceDecoder.DecryptString(708599983)
            Labels(2, 8) = ResourceDecoder.DecryptString(708599898)
            Labels(3, 0) = ResourceDecoder.DecryptString(708599882)
            Labels(3, 1) = ResourceDecoder.DecryptString(708599928)
            Labels(3, 2) = ResourceDecoder.DecryptString(708599914)
            Labels(3, 3) = ResourceDecoder.DecryptString(708599838)
            Labels(3, 4) = ResourceDecoder.DecryptString(708599860)
            Labels(3, 5) = ResourceDecoder.DecryptString(708599852)
            Labels(3, 6) = ResourceDecoder.DecryptString(708600774)
            Labels(3, 7) = ResourceDecoder.DecryptString(708600802)
            Labels(3, 8) = ResourceDecoder.DecryptString(708600813)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for inserting formulas into each selected cell; it needs the selection inside a
    ''' table, otherwise FormulaInserter shows its warning and nothing is changed.
    ''' </summary>
    Friend Sub ProcessSelectedCells()
        Dim filledCount As Integer
        Dim selectedCells As Cells
        Dim currentCell As Cell
        Dim rowIndexes() As Integer = Nothing
        Dim columnIndexes() As Integer = Nothing
        selectedCells = Nothing
        currentCell = Nothing
        filledCount = Nothing
        Try
            If _wordApp.Selection.Range.Information(WdInformation.wdWithInTable) = False Then
                FormulaInserter.ShowSelectionWarning()
                Exit Sub
            End If
            ' Both direction flags start False so the first cell always goes through
            ' ProcessVerticalCell to detect a direction.
            _isVertical = False : _isHorizontal = False
            selectedCells = _wordApp.Selection.Cells
            Dim cellCount As Integer = selectedCells.Count
            Dim cellNumber As Integer
            For cellNumber = 1 To cellCount
                ' A Word cell's Range.Text always ends with the two-character end-of-cell marker,
                ' so a length above 2 means the cell already has content.
                If Len(selectedCells(cellNumber).Range.Text) > 2 Then filledCount = filledCount + 1
            Next
            Dim question As String
            ' The Yes/No prompt appears only when at least one selected cell has content;
            ' answering No cancels the whole selection, and an all-empty selection skips the
            ' prompt.
            If filledCount > 0 Then
                If MenuAction._reuseOpenForms Then myFormLibrary.FRTActiveForm.TopMost = False
                question = ResourceDecoder.DecryptString(708585231)
                Dim caption As String = ResourceDecoder.DecryptString(708585161)
                Dim answer As DialogResult = MessageBox.Show(question, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If MenuAction._reuseOpenForms Then myFormLibrary.FRTActiveForm.TopMost = True
                If answer = DialogResult.No Then Exit Sub
            End If
            ' Row and column positions are copied before the loop because each iteration selects a
            ' single cell, which replaces the selection the Cells collection was read from.
            ReDim rowIndexes(cellCount - 1), columnIndexes(cellCount - 1)
            Dim arrayIndex As Integer
            For arrayIndex = 0 To cellCount - 1
                rowIndexes(arrayIndex) = selectedCells(arrayIndex + 1).RowIndex
                columnIndexes(arrayIndex) = selectedCells(arrayIndex + 1).ColumnIndex
            Next
            Dim cellPosition As Integer
            For cellPosition = 0 To cellCount - 1
                ' Cells are addressed by their saved row and column in the first table of the
                ' current selection; after the first pass the selection is one cell of that same
                ' table.
                _wordApp.Selection.Tables(1).Cell(rowIndexes(cellPosition), columnIndexes(cellPosition)).Select()
                currentCell = _wordApp.Selection.Cells(1)
                ' Once a cell's detection sets a direction flag, later cells skip detection: for
                ' three empty cells in a totals row, the first sets _isVertical and the other two
                ' go straight to InsertVerticalFormula. If detection fails, both flags stay False
                ' and the next cell is examined again.
                If _isVertical Then
                    InsertVerticalFormula(currentCell)
                ElseIf _isHorizontal Then
                    InsertHorizontalFormula(currentCell)
                Else
                    ProcessVerticalCell(currentCell)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Shared error dialog for every case where no run of values can be found next to the target
    ''' cell, with the same TopMost handling as the other dialogs.
    ''' </summary>
    Friend Sub ShowNoFormulaMessage()
        Dim message, caption As String
        If MenuAction._reuseOpenForms Then myFormLibrary.FRTActiveForm.TopMost = False
        message = ResourceDecoder.DecryptString(708600729)
        caption = ResourceDecoder.DecryptString(708584957)
        MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        If MenuAction._reuseOpenForms Then myFormLibrary.FRTActiveForm.TopMost = True
    End Sub

    ''' <summary>
    ''' Chooses a direction for targetCell, trying a column sum first and then a row sum, and calls
    ''' the matching insert routine; when neither applies it shows the no-formula message.
    ''' </summary>
    Friend Sub ProcessVerticalCell(ByVal targetCell As Cell)
        Dim cellText As String
        Dim wordTable As Table = _wordApp.Selection.Tables(1)
        Dim position As Integer = 0
        Dim textLength As Integer = 0
        Try
            ' The flags are cleared so a direction found for an earlier cell does not carry over
            ' when this cell fails both tests.
            _followsSums = False : _isVertical = False : _isHorizontal = False
            Dim row As Integer = targetCell.RowIndex
            Dim column As Integer = targetCell.ColumnIndex
            ' Rows are 1-based, so row 3 is the first with two cells above it; rows 1 and 2 go
            ' straight to the horizontal test.
            If (row > 2) Then
                ' When the cell above holds a field, the column counts as summable only if the
                ' first fields of both cells above have code text containing the decoded token.
                If wordTable.Cell(row - 1, column).Range.Fields.Count > 0 Then
                    position = InStr(wordTable.Cell(row - 1, column).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                    If position > 0 Then
                        If wordTable.Cell(row - 2, column).Range.Fields.Count > 0 Then
                            position = InStr(wordTable.Cell(row - 2, column).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                            If position > 0 Then
                                _isVertical = True
                                InsertVerticalFormula(targetCell)
                                Exit Sub
                            End If
                        End If
                    End If
                Else
                    ' With no field in the cell above, both cells above must hold text that passes
                    ' the value test; an empty cell (length exactly 2) fails it.
                    cellText = wordTable.Cell(row - 1, column).Range.Text
                    textLength = Len(cellText)
                    If textLength <> 2 Then
                        cellText = Left(cellText, textLength - 2)
                        ' A cell passes when its text, with the end-of-cell marker removed, is
                        ' numeric or contains any of three decoded tokens. Example: target at row
                        ' 5 with "12" at row 4 and "7" at row 3 passes both checks and is summed
                        ' vertically.
                        If IsNumeric(cellText) OrElse InStr(cellText, ResourceDecoder.DecryptString(708577227)) <> 0 OrElse InStr(cellText, ResourceDecoder.DecryptString(708576116)) <> 0 OrElse InStr(cellText, ResourceDecoder.DecryptString(708577654)) <> 0 Then
                            If wordTable.Cell(row - 2, column).Range.Fields.Count <= 0 Then
                                cellText = wordTable.Cell(row - 2, column).Range.Text
                                textLength = Len(cellText)
                                If textLength <> 2 Then
                                    cellText = Left(cellText, textLength - 2)
                                    If IsNumeric(cellText) OrElse InStr(cellText, ResourceDecoder.DecryptString(708577227)) <> 0 OrElse InStr(cellText, ResourceDecoder.DecryptString(708576116)) <> 0 OrElse InStr(cellText, ResourceDecoder.DecryptString(708577654)) <> 0 Then
                                        _isVertical = True
                                        InsertVerticalFormula(targetCell)
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' A row sum needs two cells to the left, so columns 1 and 2 can only end with the
            ' no-formula message.
            If column <= 2 Then
                ShowNoFormulaMessage()
                Exit Sub
            Else
                ' When the left neighbour holds a field, the row is summed only if its first
                ' field's code contains the decoded token; any other outcome shows the no-formula
                ' message.
                If wordTable.Cell(row, column - 1).Range.Fields.Count > 0 Then
                    position = InStr(wordTable.Cell(row, column - 1).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                    If position > 0 Then
                        If wordTable.Cell(row, column - 1).Range.Fields.Count > 0 Then
                            position = InStr(wordTable.Cell(row, column - 1).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                            If position > 0 Then
                                _isHorizontal = True
                                InsertHorizontalFormula(targetCell)
                                Exit Sub
                            End If
                        Else
                            ShowNoFormulaMessage()
                            Exit Sub
                        End If
                    Else
                        ShowNoFormulaMessage()
                        Exit Sub
                    End If
                    ShowNoFormulaMessage()
                    Exit Sub
                Else
                    ' Plain-text path: both cells to the left must be non-empty and pass the same
                    ' value test used for the column, or the message is shown.
                    cellText = wordTable.Cell(row, column - 1).Range.Text
                    textLength = Len(cellText)
                    If textLength = 2 Then
                        ShowNoFormulaMessage()
                        Exit Sub
                    End If
                    cellText = Left(cellText, textLength - 2)
                    If Not IsNumeric(cellText) AndAlso InStr(cellText, ResourceDecoder.DecryptString(708577227)) = 0 AndAlso InStr(cellText, ResourceDecoder.DecryptString(708576116)) = 0 AndAlso InStr(cellText, ResourceDecoder.DecryptString(708577654)) = 0 Then
                        ShowNoFormulaMessage()
                        Exit Sub
                    End If
                    cellText = wordTable.Cell(row, column - 2).Range.Text
                    textLength = Len(cellText)
                    If textLength = 2 Then
                        ShowNoFormulaMessage()
                        Exit Sub
                    End If
                    cellText = Left(cellText, textLength - 2)
                    If Not IsNumeric(cellText) AndAlso InStr(cellText, ResourceDecoder.DecryptString(708577227)) = 0 AndAlso InStr(cellText, ResourceDecoder.DecryptString(708576116)) = 0 AndAlso InStr(cellText, ResourceDecoder.DecryptString(708577654)) = 0 Then
                        ShowNoFormulaMessage()
                        Exit Sub
                    Else
                        ' Reaching here means columns column-1 and column-2 both passed, so the
                        ' row is summed horizontally.
                        _isHorizontal = True
                        InsertHorizontalFormula(targetCell)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Builds and inserts a formula that sums the unbroken run of cells directly above targetCell,
    ''' using the function name and number format from settings, then restores pending bookmarks.
    ''' </summary>
    Friend Sub InsertVerticalFormula(ByVal targetCell As Cell)
        Dim offset, startRow, formulaCount As Integer
        Dim toReference, cellText As String
        Dim formula, numberFormat As Object
        Dim wordTable As Table
        Dim fromReference As String
        Dim textLength As Integer
        Dim columnName As String
        Dim row, position, column As Integer
        Try
            row = targetCell.RowIndex
            column = targetCell.ColumnIndex
            wordTable = _wordApp.Selection.Tables(1)
            cellText = Nothing
            _followsSums = False
            offset = 0
            ' startRow begins at the row just above the target and moves up with each accepted
            ' cell, ending at the top of the run.
            startRow = row - 1
            formulaCount = 0
            ' When both cells above hold fields whose code contains the decoded token, the run is
            ' treated as a run of formula results instead of plain values.
            If wordTable.Cell(row - 1, column).Range.Fields.Count > 0 Then
                position = InStr(wordTable.Cell(row - 1, column).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                If position > 0 Then
                    If wordTable.Cell(row - 2, column).Range.Fields.Count > 0 Then
                        position = InStr(wordTable.Cell(row - 2, column).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                        If position > 0 Then
                            _followsSums = True
                        End If
                    End If
                End If
            End If
            If _followsSums Then
                ' offset runs from 0 to row-2, so the walk checks rows row-1 up to row 1 and never
                ' leaves the table top; it stops at the first cell without a field or whenever the
                ' field test finds no match.
                For offset = 0 To row - 2
                    If wordTable.Cell(row - 1 - offset, column).Range.Fields.Count > 0 Then
                        position = InStr(wordTable.Cell(row - 1, column).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                    Else
                        position = 0
                    End If
                    If (wordTable.Cell(row - 1 - offset, column).Range.Fields.Count = 0 OrElse position = 0) Then Exit For
                    position = 0
                    formulaCount = formulaCount + 1
                    startRow = row - 1 - offset
                Next
            Else
                ' Plain-value walk: stops at the first empty cell, the first cell holding a field,
                ' or the first text that fails the value test.
                For offset = 0 To row - 2
                    cellText = wordTable.Cell(row - 1 - offset, column).Range.Text
                    textLength = Len(cellText)
                    If textLength <= 2 Then Exit For
                    cellText = Left(cellText, textLength - 2)
                    If wordTable.Cell(row - 1 - offset, column).Range.Fields.Count > 0 Then Exit For
                    ' Here text is accepted if it is numeric, if it contains both of the first two
                    ' decoded tokens, or if it contains the third.
                    If Not (IsNumeric(cellText) Or (InStr(cellText, ResourceDecoder.DecryptString(708577227)) <> 0 AndAlso InStr(cellText, ResourceDecoder.DecryptString(708576116)) <> 0) Or InStr(cellText, ResourceDecoder.DecryptString(708577654)) <> 0) Then Exit For
                    formulaCount = formulaCount + 1
                    startRow = row - 1 - offset
                Next
            End If
            ' At least two cells are needed. Example: target at row 6, rows 2 to 5 numeric and a
            ' text header in row 1, gives formulaCount 4 and startRow 2, so the range runs from
            ' ColumnName(column) & 2 to ColumnName(column) & 5.
            If formulaCount > 1 Then
                columnName = FormulaInserter.ColumnName(column)
                fromReference = columnName & startRow
                toReference = columnName & (row - 1)
                ' The formula text joins decoded separators around the settings function name and
                ' the two cell references in the order token, function, token, from, token, to,
                ' token.
                formula = ResourceDecoder.DecryptString(708576879) & SettingsAccess.GetSettings().MenuFunction & ResourceDecoder.DecryptString(708577227) & fromReference & ResourceDecoder.DecryptString(708578344) & toReference & ResourceDecoder.DecryptString(708576116)
                numberFormat = SettingsAccess.GetSettings().NumericString_Menu
                ' When the configured number format contains the decoded token, an extra decoded
                ' suffix is appended to the formula text.
                If InStr(CStr(numberFormat), ResourceDecoder.DecryptString(708577654)) <> 0 Then formula = formula & ResourceDecoder.DecryptString(708577662)
                InsertFormula_CheckMultiCell()
                ' The cell is emptied first so the inserted field is the cell's only content.
                _wordApp.Selection.Cells(1).Range.Text = String.Empty
                _wordApp.Selection.InsertFormula(formula, numberFormat)
                ' Bookmarks are placed after the formula exists so they enclose the new field.
                InsertBookmarks()
            Else
                ShowNoFormulaMessage()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Row-wise counterpart of InsertVerticalFormula: it walks left from the target along the same
    ''' row and sums the run it finds.
    ''' </summary>
    Friend Sub InsertHorizontalFormula(ByVal targetCell As Cell)
        Dim offset, startColumn, formulaCount As Integer
        Dim toReference, cellText As String
        Dim formula, numberFormat As Object
        Dim wordTable As Table
        Dim fromReference As String
        Dim textLength As Integer
        Dim columnName As String
        Dim row, position, column As Integer
        Try
            row = targetCell.RowIndex
            column = targetCell.ColumnIndex
            wordTable = _wordApp.Selection.Tables(1)
            cellText = Nothing
            _followsSums = False
            offset = 0
            ' startColumn moves left with each accepted cell and ends at the leftmost column of
            ' the run.
            startColumn = column - 1
            formulaCount = 0
            ' offset is still 0 here, so only the cell immediately to the left decides whether the
            ' run is treated as formula fields.
            If wordTable.Cell(row, column - 1 - offset).Range.Fields.Count > 0 Then
                position = InStr(wordTable.Cell(row, column - 1 - offset).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                If position > 0 Then
                    If wordTable.Cell(row, column - 1 - offset).Range.Fields.Count > 0 Then
                        If position > 0 Then _followsSums = True
                    End If
                End If
            End If
            If _followsSums Then
                For offset = 0 To column - 2
                    If wordTable.Cell(row, column - 1 - offset).Range.Fields.Count > 0 Then
                        position = InStr(wordTable.Cell(row, column - 1 - offset).Range.Fields(1).Code.Text, ResourceDecoder.DecryptString(708576879))
                    Else
                        position = 0
                    End If
                    If (wordTable.Cell(row, column - 1 - offset).Range.Fields.Count = 0 OrElse position = 0) Then Exit For
                    position = 0
                    formulaCount = formulaCount + 1
                    startColumn = column - 1 - offset
                Next
            Else
                ' offset runs up to column-2, so the walk reaches column 1 at most; it stops at an
                ' empty cell, a cell with a field, or text that fails the value test.
                For offset = 0 To column - 2
                    cellText = wordTable.Cell(row, column - 1 - offset).Range.Text
                    textLength = Len(cellText)
                    If textLength <= 2 Then Exit For
                    cellText = Left(cellText, textLength - 2)
                    If wordTable.Cell(row, column - 1 - offset).Range.Fields.Count > 0 Then Exit For
                    ' Same acceptance rule as the vertical walk: numeric, both of the first two
                    ' decoded tokens, or the third.
                    If Not (IsNumeric(cellText) Or (InStr(cellText, ResourceDecoder.DecryptString(708577227)) <> 0 AndAlso InStr(cellText, ResourceDecoder.DecryptString(708576116)) <> 0) Or InStr(cellText, ResourceDecoder.DecryptString(708577654)) <> 0) Then Exit For
                    formulaCount = formulaCount + 1
                    startColumn = column - 1 - offset
                Next
            End If
            If formulaCount > 1 Then
                ' Example: target in column 5, with columns 2 to 4 accepted and column 1 failing,
                ' gives startColumn 2, so the range runs from ColumnName(2) & row to ColumnName(4)
                ' & row.
                columnName = FormulaInserter.ColumnName(startColumn)
                fromReference = columnName & row
                columnName = FormulaInserter.ColumnName(column - 1)
                toReference = columnName & row
                formula = ResourceDecoder.DecryptString(708576879) & SettingsAccess.GetSettings().MenuFunction & ResourceDecoder.DecryptString(708577227) & fromReference & ResourceDecoder.DecryptString(708578344) & toReference & ResourceDecoder.DecryptString(708576116)
                numberFormat = SettingsAccess.GetSettings().NumericString_Menu
                If InStr(CStr(numberFormat), ResourceDecoder.DecryptString(708577654)) <> 0 Then formula = formula & ResourceDecoder.DecryptString(708577662)
                InsertFormula_CheckMultiCell()
                _wordApp.Selection.Cells(1).Range.Text = String.Empty
                _wordApp.Selection.InsertFormula(formula, numberFormat)
                InsertBookmarks()
            Else
                ShowNoFormulaMessage()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Closes the formula window and then reopens it through MenuAction; the close must come first
    ''' so the relaunch starts from a closed window.
    ''' </summary>
    Friend Sub CloseFormulaWindow()
        Try
            myFormLibrary.myFormulaWindow.Close()
            MenuAction.LaunchFormulaWindow()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Re-creates each pending bookmark name over the content of the current table cell, then
    ''' clears the pending state so the same names are applied only once.
    ''' </summary>
    Friend Sub InsertBookmarks()
        Dim cellRange As Microsoft.Office.Interop.Word.Range = Nothing
        Dim selectionRange As Microsoft.Office.Interop.Word.Range = _wordApp.Selection.Range
        Dim currentCell As Microsoft.Office.Interop.Word.Cell
        Dim bookmarkIndex As Integer
        Try
            ' Nothing is done, and nothing is reset, unless bookmarks are pending.
            If _hasBookmarks Then
                selectionRange.Select()
                If selectionRange.Information(WdInformation.wdWithInTable) <> 0 Then
                    currentCell = _wordApp.Selection.Range.Cells(1)
                    cellRange = currentCell.Range
                    cellRange.Select()
                    ' With content present, the end moves back one character so the bookmark
                    ' covers the text without the end-of-cell marker; an empty cell gets a
                    ' collapsed bookmark at its start.
                    If _wordApp.Selection.Text.Length > 2 Then
                        _wordApp.Selection.MoveEnd(WdUnits.wdCharacter, -1)
                    Else
                        _wordApp.Selection.Collapse(WdCollapseDirection.wdCollapseStart)
                    End If
                    ' Only the first _bookmarkCount slots are read, and Nothing entries are
                    ' skipped, so gaps in the array are allowed.
                    For bookmarkIndex = 0 To _bookmarkCount - 1
                        If (_bookmarkNames(bookmarkIndex) IsNot Nothing) Then _wordApp.Selection.Document.Bookmarks.Add(_bookmarkNames(bookmarkIndex), _wordApp.Selection)
                    Next
                End If
            Else
                Exit Sub
            End If
            ' The reset runs whenever bookmarks were pending, even if the selection was not in a
            ' table and none were added; an exception earlier in the block skips it and leaves the
            ' state pending.
            _bookmarkCount = 0 : _hasBookmarks = False  ' BOOKMARK_RESET
            _bookmarkNames = Nothing  ' BOOKMARK_RESET
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            _wordApp.ScreenUpdating = True
        End Try
    End Sub

End Module
