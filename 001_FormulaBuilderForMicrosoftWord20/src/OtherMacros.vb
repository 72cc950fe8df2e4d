' Provides Word table and page helpers for the add-in: bottom borders on selected cells, a
' landscape page between section breaks, a line above a table, a purchase address read from the
' registry, a grid of numeric format strings, and a quick sum that writes a formula field into
' table cells. Quick sum runs through QuickSumProcedure, which hands each selected cell to
' FormulaAboveOrLeft to choose a direction and then to SumCellsAbove or SumCellsLeft to build and
' insert the field. The module-level direction flags let later cells in the same run skip the
' choice. Around each insertion, CheckIfBookMarkExists records the cell's bookmarks in shared
' fields and PreserveBookMark re-adds them, so the two are called as a pair. All routines act on
' the shared Word Application's current Selection, and most show errors in a message box and turn
' ScreenUpdating back on.
#Region "Imports"

Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Windows.Forms

#End Region

Module OtherMacros

#Region "Declarations"

    ''' <summary>
    ''' Filled by regnowBuyNow, either from the registry or from a default address chosen by
    ''' edition; it holds nothing until that routine has run.
    ''' </summary>
    Friend RegNowBuyURL As String
    ''' <summary>
    ''' Bounds are inclusive, so this is 4 rows by 9 columns. It is empty until myNumDecArray fills
    ''' it: the row picks the style (0 grouped, 1 plain, 2 currency, 3 percent) and columns 0 to 6
    ''' give the number of decimal places.
    ''' </summary>
    Friend myNumFormatArray(3, 8) As String
    ''' <summary>
    ''' Bound once, when the module is first used, so every routine works on the same Word instance
    ''' and its current Selection.
    ''' </summary>
    Private wordApp As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Set by FormulaAboveOrLeft when it decides to sum to the left; QuickSumProcedure reads it to
    ''' send later cells straight to SumCellsLeft.
    ''' </summary>
    Private QsAllowSumBeside As Boolean = False
    ''' <summary>
    ''' Set by FormulaAboveOrLeft when it decides to sum the column above; QuickSumProcedure checks
    ''' it before the left flag.
    ''' </summary>
    Private QS_AllowSumAbove As Boolean = False
    ''' <summary>
    ''' Set in SumCellsAbove and SumCellsLeft when the neighbouring cells already hold formula
    ''' fields. It switches their scan from counting number-like cells to counting formula cells.
    ''' </summary>
    Dim QuickSumFound As Boolean = False

    Friend RetainBMContents As Boolean = False
    ''' <summary>
    ''' True when CheckIfBookMarkExists found at least one bookmark; PreserveBookMark does nothing
    ''' unless it is set, and clears it afterwards.
    ''' </summary>
    Friend myBMExists As Boolean = False
    ''' <summary>
    ''' Number of names held in myBMName; zero when none were found.
    ''' </summary>
    Friend myBMCount As Integer = 0
    ''' <summary>
    ''' Names in the order they were found, grown by one slot per bookmark; Nothing when none were
    ''' recorded.
    ''' </summary>
    Friend myBMName() As String = Nothing

#End Region


    ''' <summary>
    ''' Gives each cell of the table selection a double 0.25 pt bottom border. Outside a table it
    ''' defers to CursorInCellTest and changes nothing.
    ''' </summary>
    Friend Sub CellBorderDoubleUnderline()

        'make the bottom line of one of table cells a double line
        Try
            Dim bottomCellRow As Single = 0
            Dim bottomCellCol As Single = 0
            Dim topCellRow As Single = 0
            Dim topCellCol As Single = 0
            Dim NumOfCells As Single = 0
            Dim CurrRow As Single = 0
            Dim CellNo As Single = 0
            Dim CellCount As Integer
            Dim RowCount As Integer
            Dim myTable As Integer

            ' Information(wdWithInTable) tells whether the selection lies in a table; only the
            ' cells of the selection are touched.
            If Not wordApp.Selection.Range.Information(Word.WdInformation.wdWithInTable) = True Then
                CopyPasteFormulas.CursorInCellTest()
                Exit Sub
            Else
                wordApp.Selection.Range.Select()
                NumOfCells = wordApp.Selection.Cells.Count

                ' The first and last selected cells give the row and column span that sets how
                ' many times the loops run.
                topCellRow = wordApp.Selection.Cells(1).RowIndex
                topCellCol = wordApp.Selection.Cells(1).ColumnIndex
                bottomCellRow = wordApp.Selection.Cells(NumOfCells).RowIndex
                bottomCellCol = wordApp.Selection.Cells(NumOfCells).ColumnIndex

                CurrRow = 0
                CellNo = 0

                ' Screen updating is off during the border changes. Both the normal path and the
                ' Catch turn it back on, so a failure does not leave Word's display frozen.
                wordApp.ScreenUpdating = False

                ' The nested loops only count: CellNo walks the Selection.Cells collection by
                ' index, one step per row-column pair. Example: a selection from row 2, column 2
                ' to row 4, column 3 gives 2 × 3 = 6 steps, for cells 1 through 6.
                For CellCount = topCellCol To bottomCellCol

                    For RowCount = topCellRow To bottomCellRow

                        CellNo = CellNo + 1

                        ' Only the bottom border is changed; the cell's other borders keep their
                        ' style.
                        With wordApp.Selection.Cells(CellNo).Borders(Word.WdBorderType.wdBorderBottom)
                            .LineStyle = Word.WdLineStyle.wdLineStyleDouble
                            .LineWidth = Word.WdLineWidth.wdLineWidth025pt
                        End With

                    Next

                Next

                wordApp.ScreenUpdating = True
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Same procedure as CellBorderDoubleUnderline, but with a single 0.25 pt bottom line. Setting
    ''' LineStyle replaces any double line already there.
    ''' </summary>
    Friend Sub CellBorderSingleUnderline()

        'make the bottom line of one of the table cells a single line
        Try
            Dim bottomCellRow As Single = 0
            Dim bottomCellCol As Single = 0
            Dim topCellRow As Single = 0
            Dim topCellCol As Single = 0
            Dim NumOfCells As Single = 0
            Dim CurrRow As Single = 0
            Dim CellNo As Single = 0
            Dim CellCount As Integer
            Dim RowCount As Integer
            Dim myTable As Integer

            If Not wordApp.Selection.Range.Information(Word.WdInformation.wdWithInTable) = True Then
                CopyPasteFormulas.CursorInCellTest()
                Exit Sub
            Else
                wordApp.Selection.Range.Select()
                NumOfCells = wordApp.Selection.Cells.Count

                topCellRow = wordApp.Selection.Cells(1).RowIndex
                topCellCol = wordApp.Selection.Cells(1).ColumnIndex
                bottomCellRow = wordApp.Selection.Cells(NumOfCells).RowIndex
                bottomCellCol = wordApp.Selection.Cells(NumOfCells).ColumnIndex

                CurrRow = 0
                CellNo = 0

                ' Screen updating is restored on both the normal and the error path, as in the
                ' double-underline routine.
                wordApp.ScreenUpdating = False

                For CellCount = topCellCol To bottomCellCol

                    For RowCount = topCellRow To bottomCellRow

                        CellNo = CellNo + 1

                        With wordApp.Selection.Cells(CellNo).Borders(Word.WdBorderType.wdBorderBottom)
                            .LineStyle = Word.WdLineStyle.wdLineStyleSingle
                            .LineWidth = Word.WdLineWidth.wdLineWidth025pt
                        End With

                    Next

                Next

                wordApp.ScreenUpdating = True
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Removes the bottom border of each selected cell by setting its line style to none. The width
    ''' is not set because no line is drawn.
    ''' </summary>
    Friend Sub CellBorderClearUnderline()

        'clear the bottom line of one of the table cells
        Try
            Dim bottomCellRow As Single = 0
            Dim bottomCellCol As Single = 0
            Dim topCellRow As Single = 0
            Dim topCellCol As Single = 0
            Dim NumOfCells As Single = 0
            Dim CurrRow As Single = 0
            Dim CellNo As Single = 0
            Dim CellCount As Integer
            Dim RowCount As Integer
            Dim myTable As Integer

            If Not wordApp.Selection.Range.Information(Word.WdInformation.wdWithInTable) = True Then
                CopyPasteFormulas.CursorInCellTest()
                Exit Sub
            Else

                wordApp.Selection.Range.Select()
                NumOfCells = wordApp.Selection.Cells.Count

                topCellRow = wordApp.Selection.Cells(1).RowIndex
                topCellCol = wordApp.Selection.Cells(1).ColumnIndex
                bottomCellRow = wordApp.Selection.Cells(NumOfCells).RowIndex
                bottomCellCol = wordApp.Selection.Cells(NumOfCells).ColumnIndex

                CurrRow = 0
                CellNo = 0

                ' Screen updating is off for the loop and restored on both the normal and the
                ' error path.
                wordApp.ScreenUpdating = False

                For CellCount = topCellCol To bottomCellCol

                    For RowCount = topCellRow To bottomCellRow

                        CellNo = CellNo + 1

                        With wordApp.Selection.Cells(CellNo).Borders(Word.WdBorderType.wdBorderBottom)
                            .LineStyle = Word.WdLineStyle.wdLineStyleNone
                        End With

                    Next

                Next

                wordApp.ScreenUpdating = True
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub
    ''' <summary>
    ''' After confirmation, turns the page at the cursor into a landscape section by wrapping it in
    ''' two next-page section breaks. A selection inside a table is refused with a message.
    ''' </summary>
    Friend Sub InsertLandscapePages()

        'Inserts 1 page, with section breaks on both sides in landscape orientation
        Dim myTableTest As String
        Dim myTableTestTitle As String

        Try

            ' A selection in a table gets an explanation, and nothing is inserted.
            If CType(wordApp.Selection.Information(Word.WdInformation.wdWithInTable), Boolean) = True Then
                ' When the add-in's form is open, it is taken off TopMost while the message box
                ' shows, so the box is not hidden behind it, and it is put back afterwards.
                If MenuAction.FRTFormOpened Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If
                myTableTest = "Your selection is within a table." & vbCr & _
                    "Please make a selection outside a table."
                myTableTestTitle = "Invalid Selection"

                MessageBox.Show(myTableTest, myTableTestTitle, MessageBoxButtons.OK, _
                    MessageBoxIcon.Asterisk)

                If MenuAction.FRTFormOpened Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If
            Else
                If MenuAction.FRTFormOpened Then
                    myFormLibrary.FRTActiveForm.TopMost = False
                End If
                Dim myMsg As String
                Dim myMsgTitle As String
                myMsg = "Are you sure you want to insert a landscape page?" & _
                        vbCr & "Make sure your cursor is placed where you want" & _
                        vbCr & "to insert the page then click 'Yes'"
                myMsgTitle = "Warning"
                Dim myMsgBoxResult As DialogResult

                myMsgBoxResult = MessageBox.Show(myMsg, myMsgTitle, MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question)
                ' The form's TopMost is restored before the answer is acted on, so it is back in
                ' place on both the Yes and the No path.
                If MenuAction.FRTFormOpened Then
                    myFormLibrary.FRTActiveForm.TopMost = True
                End If
                ' "No" leaves the document unchanged.
                If myMsgBoxResult = DialogResult.No Then
                    'leave sub
                    Exit Sub
                Else
                    ' The two breaks create a new section that holds only the new page. Changing
                    ' the orientation of just that section leaves the pages before and after in
                    ' their original orientation.
                    wordApp.Selection.InsertBreak(Word.WdBreakType.wdSectionBreakNextPage)
                    wordApp.Selection.InsertBreak(Word.WdBreakType.wdSectionBreakNextPage)
                    'delete extra line that is after the section break
                    wordApp.Selection.Delete()
                    wordApp.Selection.MoveUp(Unit:=Word.WdUnits.wdLine, Count:=1)
                    'now the selection point is between the two section breaks
                    wordApp.Selection.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
                End If
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Inserts an empty paragraph above the table holding the selection and puts the cursor there:
    ''' the way to get a line above a table that starts the document. Outside a table it only calls
    ''' CursorInCellTest.
    ''' </summary>
    Friend Sub InsertLineAboveTable()

        Try
            If Not wordApp.Selection.Information(Word.WdInformation.wdWithInTable) = True Then
                CopyPasteFormulas.CursorInCellTest()
                Exit Sub
            End If
            ' Splitting at the first row does not split the table; Word puts an empty paragraph
            ' above it instead.
            wordApp.Selection.Tables(1).Cell(1, 1).Select()
            wordApp.Selection.SplitTable()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Sets RegNowBuyURL from the BuyURL value under the machine-wide key for myFullProductName,
    ''' then from the same key for the current user, and otherwise from a default address chosen by
    ''' myEditionName.
    ''' </summary>
    Friend Sub regnowBuyNow()

        'Need to retrieve buy URL based on type of product purchased
        'Need to do this before running the Buy Now procedure since 
        'the buy code could have been released

        Try

            'Retrieve URL from registry

            If Not Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Digital River\SoftwarePassport\" & _
                    "Sample Vendor Inc\" & myFullProductName & "\0", "BuyURL", "N/A") Is Nothing Then

                ' Registry.GetValue returns Nothing only when the key is missing. If the key
                ' exists but has no BuyURL value, it returns the default "N/A", which passes the
                ' test and is stored as the URL. Each key is read twice: once to test it and once
                ' to assign the value.
                RegNowBuyURL = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Digital River\SoftwarePassport\" & _
                    "Sample Vendor Inc\" & myFullProductName & "\0", "BuyURL", "N/A")

                ' Leaving here means the per-user key and the default address are not consulted
                ' once the machine-wide key exists.
                Exit Sub

            ElseIf Not Registry.GetValue("HKEY_CURRENT_USER\Software\Digital River\SoftwarePassport\" & _
                    "Sample Vendor Inc\" & myFullProductName & "\0", "BuyURL", "N/A") Is Nothing Then

                RegNowBuyURL = Registry.GetValue("HKEY_CURRENT_USER\Software\Digital River\SoftwarePassport\" & _
                    "Sample Vendor Inc\" & myFullProductName & "\0", "BuyURL", "N/A")

                Exit Sub

            Else
                'set default url
                If myEditionName = "Accounting Edition" Then
                    ' Only an edition name equal to "Accounting Edition" gets this address; any
                    ' other name, including an empty one, gets the next.
                    RegNowBuyURL = "http://www.formulasoftware.example/?q=Accounting Edition"
                Else
                    RegNowBuyURL = "http://www.formulasoftware.example/?q=Formula Builder Edition"
                End If

            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Fills myNumFormatArray. It has to run before any code reads the array, since the entries are
    ''' Nothing until then.
    ''' </summary>
    Friend Sub myNumDecArray()

        '--Set Numeric Format Array--
        'Reference:  MSDN library:  Windows Development->SDKs->NET Compact Framework version 3.5->
        'Reference->.NET Compact Framework Library->System->Globalization->Custom Format Examples
        '******************************************************************************
        Try
            ' Row 0 uses thousands separators. In the two-section entries, the part after ";"
            ' formats negatives in parentheses, and column n (0 to 6) has n decimals, so (0, 2)
            ' shows -1234.5 as (1,234.50). Columns 7 and 8 repeat 0 and 2 decimals with a single
            ' section, so negatives keep a minus sign.
            myNumFormatArray(0, 0) = "#,##0;(#,##0)"
            myNumFormatArray(0, 1) = "#,##0.0;(#,##0.0)"
            myNumFormatArray(0, 2) = "#,##0.00;(#,##0.00)"
            myNumFormatArray(0, 3) = "#,##0.000;(#,##0.000)"
            myNumFormatArray(0, 4) = "#,##0.0000;(#,##0.0000)"
            myNumFormatArray(0, 5) = "#,##0.00000;(#,##0.00000)"
            myNumFormatArray(0, 6) = "#,##0.000000;(#,##0.000000)"
            myNumFormatArray(0, 7) = "#,##0"
            myNumFormatArray(0, 8) = "#,##0.00"

            ' Row 1 has no separators and no parenthesis form; columns 7 and 8 duplicate the 0-
            ' and 2-decimal patterns.
            myNumFormatArray(1, 0) = "0"
            myNumFormatArray(1, 1) = "0.0"
            myNumFormatArray(1, 2) = "0.00"
            myNumFormatArray(1, 3) = "0.000"
            myNumFormatArray(1, 4) = "0.0000"
            myNumFormatArray(1, 5) = "0.00000"
            myNumFormatArray(1, 6) = "0.000000"
            myNumFormatArray(1, 7) = "0"
            myNumFormatArray(1, 8) = "0.00"

            ' Row 2 repeats row 0's patterns with a leading dollar sign, e.g. (2, 2) shows -1234.5
            ' as ($1,234.50).
            myNumFormatArray(2, 0) = "$#,##0;($#,##0)"
            myNumFormatArray(2, 1) = "$#,##0.0;($#,##0.0)"
            myNumFormatArray(2, 2) = "$#,##0.00;($#,##0.00)"
            myNumFormatArray(2, 3) = "$#,##0.000;($#,##0.000)"
            myNumFormatArray(2, 4) = "$#,##0.0000;($#,##0.0000)"
            myNumFormatArray(2, 5) = "$#,##0.00000;($#,##0.00000)"
            myNumFormatArray(2, 6) = "$#,##0.000000;($#,##0.000000)"
            myNumFormatArray(2, 7) = "$#,##0"
            myNumFormatArray(2, 8) = "$#,##0.00"

            ' Row 3 holds percent patterns, e.g. (3, 1) is "0.0%;(0.0%)" with negatives in
            ' parentheses; columns 7 and 8 are single-section forms.
            myNumFormatArray(3, 0) = "0%;(0%)"
            myNumFormatArray(3, 1) = "0.0%;(0.0%)"
            myNumFormatArray(3, 2) = "0.00%;(0.00%)"
            myNumFormatArray(3, 3) = "0.000%;(0.000%)"
            myNumFormatArray(3, 4) = "0.0000%;(0.0000%)"
            myNumFormatArray(3, 5) = "0.00000%;(0.00000%)"
            myNumFormatArray(3, 6) = "0.000000%;(0.000000%)"
            myNumFormatArray(3, 7) = "0%"
            myNumFormatArray(3, 8) = "0.00%"

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Fills each selected table cell with a sum formula. It warns if any target cell has text,
    ''' records each cell's position, then selects the cells one by one and sends each to the
    ''' summing routine chosen by the direction flags.
    ''' </summary>
    Friend Sub QuickSumProcedure()

        'Subroutine should run when cursor in cell and click button, ctrl+u, ctrl+l,
        'or ctrl+s on keyboard

        'Test for Cell Range
        'Selection is a range of cells
        'A single cell is selected with cursor in cell
        'A single cell is selected - not with cursor in the cell

        Dim CellCount As Integer = 0
        Dim myCells As Word.Cells
        Dim myCell As Word.Cell
        Dim TopCellRow() As Integer = Nothing
        Dim TopCellCol() As Integer = Nothing
        Dim myCellsTotal As Integer
        Dim myCounter As Integer
        Dim myResult As DialogResult
        Dim myMsg As String
        Dim msg As String
        Dim loopCounter1 As Integer
        Dim loopCounter2 As Integer

        Try
            ' Outside a table the user is told through CellInTableErrorMessage, and nothing
            ' changes.
            If wordApp.Selection.Range.Information(Word.WdInformation.wdWithInTable) = False Then
                CellInTableErrorMessage()
                Exit Sub
            Else

                ' Clearing the flags makes the first cell always go through FormulaAboveOrLeft to
                ' pick a direction.
                QS_AllowSumAbove = False
                QsAllowSumBeside = False

                'the selection will be expanded to overwrite cells that may contain text
                'get the reference for the top left cell in the selection range
                myCells = wordApp.Selection.Cells
                myCellsTotal = myCells.Count

                'check if first cell selected in row contains text

                For myCounter = 1 To myCellsTotal
                    ' A cell's range text ends with a two-character end-of-cell mark, so a length
                    ' above 2 means the cell holds something the formula will replace.
                    If Len(myCells.Item(myCounter).Range.Text) > 2 Then
                        'cell contains text that will be overwritten
                        CellCount = CellCount + 1
                    End If
                Next

                ' One prompt covers all non-empty cells; answering "No" cancels the whole run
                ' before anything is written.
                If CellCount > 0 Then
                    'some cells have text
                    If MenuAction.FRTFormOpened Then
                        myFormLibrary.FRTActiveForm.TopMost = False
                    End If
                    myMsg = "Not all cells are empty." & vbCr & " Do you want to continue?'"
                    msg = "Warning"
                    myResult = MessageBox.Show(myMsg, msg, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If MenuAction.FRTFormOpened Then
                        myFormLibrary.FRTActiveForm.TopMost = True
                    End If
                    If myResult = DialogResult.No Then
                        Exit Sub
                    End If
                End If

                ' Positions are captured up front because the next loop changes the Selection with
                ' each Select, so cells are then reached by row and column. Example: selecting
                ' three cells in row 6, columns 3 to 5, stores rows 6, 6, 6 and columns 3, 4, 5.
                ReDim TopCellRow(myCellsTotal - 1)  'for zero based index
                ReDim TopCellCol(myCellsTotal - 1)  'for zero based index
                'get the top left corner cell's row #
                For loopCounter1 = 0 To myCellsTotal - 1
                    TopCellRow(loopCounter1) = myCells.Item(loopCounter1 + 1).RowIndex
                    TopCellCol(loopCounter1) = myCells.Item(loopCounter1 + 1).ColumnIndex
                Next

                For loopCounter2 = 0 To myCellsTotal - 1
                    ' Selecting the cell makes it the Selection that the summing routines write
                    ' into and whose Tables(1) they read.
                    wordApp.Selection.Tables(1).Cell(TopCellRow(loopCounter2), TopCellCol(loopCounter2)).Select()
                    myCell = wordApp.Selection.Cells(1)
                    ' After the first cell, the flag that FormulaAboveOrLeft set on success sends
                    ' the remaining cells the same way. If detection failed, both flags are still
                    ' False, so the next cell is tested afresh.
                    If QS_AllowSumAbove Then
                        SumCellsAbove(myCell)
                    ElseIf QsAllowSumBeside Then
                        SumCellsLeft(myCell)
                    Else
                        FormulaAboveOrLeft(myCell)
                    End If
                Next
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Shows the "1-Click Formula" error when no summable run of numbers or formulas lies next to
    ''' the cell. It uses the same TopMost handling as the other prompts.
    ''' </summary>
    Friend Sub SelectRangeMessage()

        'Alert user that they should select a range of cells

        If MenuAction.FRTFormOpened Then
            myFormLibrary.FRTActiveForm.TopMost = False
        End If

        Dim myMsg As String
        Dim msg As String

        myMsg = "1-Click Formula only works automatically when two or more " & vbCr & _
                "adjacent cells contain either all numeric values or all " & vbCr & _
                "formula fields.  Please try again."
        msg = "Invalid Selection"

        MessageBox.Show(myMsg, msg, MessageBoxButtons.OK, MessageBoxIcon.Error)

        If MenuAction.FRTFormOpened Then
            myFormLibrary.FRTActiveForm.TopMost = True
        End If

    End Sub   'end of Sub SelectRangeMessage()

    ''' <summary>
    ''' Decides whether the given cell sums the column above or the row to its left, sets the
    ''' matching flag, and calls SumCellsAbove or SumCellsLeft. When neither side qualifies, it
    ''' shows SelectRangeMessage. Above is tried first, and the left side is the fallback.
    ''' </summary>
    Friend Sub FormulaAboveOrLeft(ByVal myQSCellRange_1 As Microsoft.Office.Interop.Word.Cell)

        Dim myQSCellText_1 As String
        Dim myQSCellLen_1 As Integer
        Dim myQSCellVal_1 As Integer = 0  'zero based
        ' The table comes from the current Selection, so the caller must have selected the cell
        ' that is passed in.
        Dim myTable As Word.Table = wordApp.Selection.Tables(1)
        Dim myQSCellVal_2 As Integer = 0  'zero based
        Dim RowNo As Integer
        Dim ColNo As Integer

        Try

            ' The flags start False, so a cell that fails both tests leaves no direction behind
            ' for the next one.
            QuickSumFound = False
            QS_AllowSumAbove = False
            QsAllowSumBeside = False
            RowNo = myQSCellRange_1.RowIndex
            ColNo = myQSCellRange_1.ColumnIndex

            ' Testing above needs at least two rows above the cell (row 3 or lower); otherwise
            ' only the left side is tried.
            If RowNo > 2 Then
                'look for data above in column
                If myTable.Cell(RowNo - 1, ColNo).Range.Fields.Count > 0 Then
                    'procedure only loops once - proceed to sum above
                    myQSCellVal_1 = InStr(myTable.Cell(RowNo - 1, ColNo).Range.Fields(1).Code.Text, "=")
                    'and 2 rows above contain a field containing a formula
                    If myQSCellVal_1 > 0 AndAlso myTable.Cell(RowNo - 2, ColNo).Range.Fields.Count > 0 Then
                        ' Both cells above must hold a field whose first field code contains "=".
                        ' A non-formula field in the cell above sends the search to the left test.
                        myQSCellVal_1 = InStr(myTable.Cell(RowNo - 2, ColNo).Range.Fields(1).Code.Text, "=")
                        If myQSCellVal_1 > 0 Then
                            QS_AllowSumAbove = True
                            SumCellsAbove(myQSCellRange_1)
                            Exit Sub
                        End If
                    End If
                Else
                    'the above cell is not a field
                    'find out if the above cell contains numbers
                    myQSCellText_1 = myTable.Cell(RowNo - 1, ColNo).Range.Text
                    ' Length 2 is the bare end-of-cell mark, so an empty cell above falls through
                    ' to the left test.
                    myQSCellLen_1 = Len(myQSCellText_1)
                    If myQSCellLen_1 <> 2 Then
                        'cell has content
                        myQSCellText_1 = Left(myQSCellText_1, myQSCellLen_1 - 2)
                        'cell text contains no numbers - abort look above
                        If Not IsNumeric(myQSCellText_1) AndAlso _
                            InStr(myQSCellText_1, "(") = 0 AndAlso InStr(myQSCellText_1, ")") = 0 AndAlso _
                            InStr(myQSCellText_1, "%") = 0 Then
                            ' Text counts as number-like if IsNumeric accepts it or it contains
                            ' any of "(", ")" or "%". So "(1,234)" and "12%" qualify, while
                            ' "Total" sends the search to the left test.
                            GoTo TestCellLeft
                        End If
                        'the cell above contains numbers
                        'now look to an additional cell above
                        'to see if it contains a formula field
                        If myTable.Cell(RowNo - 2, ColNo).Range.Fields.Count <= 0 Then
                            ' The cell two rows up is tested only when it has no field. If it has
                            ' a field or is empty, the above path is abandoned and the left side
                            ' is tested.
                            myQSCellText_1 = myTable.Cell(RowNo - 2, ColNo).Range.Text
                            myQSCellLen_1 = Len(myQSCellText_1)
                            If myQSCellLen_1 <> 2 Then
                                myQSCellText_1 = Left(myQSCellText_1, myQSCellLen_1 - 2)
                                'cell 2 rows above contains text
                                'check if contains numbers
                                If Not IsNumeric(myQSCellText_1) AndAlso _
                                    InStr(myQSCellText_1, "(") = 0 AndAlso InStr(myQSCellText_1, ")") = 0 AndAlso _
                                    InStr(myQSCellText_1, "%") = 0 Then
                                    'don't sum above
                                    'do a sum left
                                    GoTo TestCellLeft
                                End If
                                'sum whole column
                                QS_AllowSumAbove = True
                                ' Example: a cell in row 5 with 100 in row 4 and 200 in row 3
                                ' passes both tests and goes to SumCellsAbove, which then extends
                                ' the range further up.
                                SumCellsAbove(myQSCellRange_1)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If

' Reached by GoTo, or by falling out of the tests above when neither sum-above condition held.
TestCellLeft:
            'if could not find formula in rows above, then it will look for formulas 
            '    in cells to the left of the selected cell
            If ColNo <= 2 Then
                ' Column 1 or 2 leaves fewer than two cells to the left, so no sum is possible.
                SelectRangeMessage()
                Exit Sub
            End If

            'look for formula in cell column#-1
            If myTable.Cell(RowNo, ColNo - 1).Range.Fields.Count > 0 Then
                ' A field to the left must be a formula field; the test is repeated on the same
                ' cell at ColNo - 1, and SumCellsLeft then works out how far the run extends.
                myQSCellVal_1 = InStr(myTable.Cell(RowNo, ColNo - 1).Range.Fields(1).Code.Text, "=")
                'if a cell to the left of the selected cell contains a field AND 
                If myQSCellVal_1 > 0 Then
                    If myTable.Cell(RowNo, ColNo - 1).Range.Fields.Count > 0 Then
                        myQSCellVal_1 = InStr(myTable.Cell(RowNo, ColNo - 1).Range.Fields(1).Code.Text, "=")
                        If myQSCellVal_1 > 0 Then
                            QsAllowSumBeside = True
                            SumCellsLeft(myQSCellRange_1)
                            Exit Sub
                        End If
                    Else
                        SelectRangeMessage()
                        Exit Sub
                    End If
                Else
                    SelectRangeMessage()
                    Exit Sub
                End If
                SelectRangeMessage()
                Exit Sub
            Else
                'if cell to left is not a field, then determine
                'if the text in cell to the left of the selected cell is a numeric or existing field
                myQSCellText_1 = myTable.Cell(RowNo, ColNo - 1).Range.Text
                ' With no field, both the cell at ColNo - 1 and the one at ColNo - 2 must be
                ' non-empty and number-like before summing left. An empty or text cell in either
                ' place shows SelectRangeMessage.
                myQSCellLen_1 = Len(myQSCellText_1)
                If myQSCellLen_1 = 2 Then
                    SelectRangeMessage()
                    Exit Sub
                Else
                    myQSCellText_1 = Left(myQSCellText_1, myQSCellLen_1 - 2)
                    'cell text contains no numbers - abort
                    If Not IsNumeric(myQSCellText_1) AndAlso _
                            InStr(myQSCellText_1, "(") = 0 AndAlso InStr(myQSCellText_1, ")") = 0 AndAlso _
                            InStr(myQSCellText_1, "%") = 0 Then
                        SelectRangeMessage()
                        Exit Sub
                    Else
                        'check one cell further to the left
                        'if this cell contains only text
                        'abort procedure 
                        myQSCellText_1 = myTable.Cell(RowNo, ColNo - 2).Range.Text
                        myQSCellLen_1 = Len(myQSCellText_1)
                        If myQSCellLen_1 = 2 Then
                            SelectRangeMessage()
                            Exit Sub
                        Else
                            myQSCellText_1 = Left(myQSCellText_1, myQSCellLen_1 - 2)
                            'cell text contains no numbers - abort
                            If Not IsNumeric(myQSCellText_1) AndAlso _
                                InStr(myQSCellText_1, "(") = 0 AndAlso InStr(myQSCellText_1, ")") = 0 AndAlso _
                                InStr(myQSCellText_1, "%") = 0 Then
                                SelectRangeMessage()
                                Exit Sub
                            End If
                        End If
                        'try to sum to left
                        QsAllowSumBeside = True
                        ' Example: in row 4, column 5, with 10 in column 4 and 20 in column 3,
                        ' both tests pass and SumCellsLeft builds the formula.
                        SumCellsLeft(myQSCellRange_1)
                        Exit Sub
                    End If
                End If
            End If


        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub
    ''' <summary>
    ''' Writes a formula field into the selected cell that applies MenuFunction to the unbroken run
    ''' of cells directly above it, using NumericString_Menu as the format. The run is made of
    ''' formula fields when the two cells above are both formulas, and of number-like plain cells
    ''' otherwise. It must be at least two cells long.
    ''' </summary>
    Friend Sub SumCellsAbove(ByVal myQSCellRange_2 As Microsoft.Office.Interop.Word.Cell)

        'insert field in selected table cell	  
        'logic - check for existing field in cell or 
        'a field in a cell 2 cells above or whether the
        'cell or other and additional cell above contains text or numeric values
        'then sum from the first and down
        Dim myTableTitle() As Integer
        Dim myCellsAbove As Integer
        Dim TitleRowNumber As Integer
        Dim TitleColNumber As Integer
        Dim myTest As Integer
        Dim myCellText As String
        ' The formula goes into the Selection, so the cell passed in must be the selected one.
        Dim myTable As Word.Table = wordApp.Selection.Tables(1)
        Dim myFormula As String
        Dim myFormat As String
        Dim myFullText As String
        Dim myLetterText As String
        Dim myLetterText2 As String
        Dim myLen As Integer

        Try
            TitleRowNumber = myQSCellRange_2.RowIndex
            TitleColNumber = myQSCellRange_2.ColumnIndex
            myCellText = Nothing
            QuickSumFound = False
            myCellsAbove = 0
            ' A one-element array holding the top row of the run; 0 means no run was found.
            myTableTitle = {1}
            myTableTitle(0) = 0
            'check for field in cell 2 cells above selected cell
            'checks whether the text has at least two cells above containing formulas

            If myTable.Cell(TitleRowNumber - 1, TitleColNumber).Range.Fields.Count > 0 Then
                ' QuickSumFound needs formula fields in both of the two cells above, not just one.
                myTest = InStr(myTable.Cell(TitleRowNumber - 1, _
                    TitleColNumber).Range.Fields(1).Code.Text, "=")
                If myTest > 0 Then
                    'now check if second cell above contains another formula
                    If myTable.Cell(TitleRowNumber - 2, _
                            TitleColNumber).Range.Fields.Count > 0 Then
                        myTest = InStr(myTable.Cell(TitleRowNumber - 2, _
                            TitleColNumber).Range.Fields(1).Code.Text, "=")
                        If myTest > 0 Then
                            QuickSumFound = True
                        End If
                    End If
                End If
            End If


            If QuickSumFound Then  'cell contains a prior formula in the column
                ' Walks up from the row above, counting consecutive formula fields and recording
                ' each one as the new top. It stops at the first cell with no field, or whose
                ' first field has no "=", and goes no higher than row 1.
                For LoopCounter = 0 To TitleRowNumber - 2
                    If myTable.Cell(TitleRowNumber - 1 - _
                        LoopCounter, TitleColNumber).Range.Fields.Count > 0 Then
                        myTest = InStr(myTable.Cell(TitleRowNumber - 1 - LoopCounter, _
                               TitleColNumber).Range.Fields(1).Code.Text, "=")
                    Else
                        myTest = 0
                    End If
                    If myTable.Cell(TitleRowNumber - 1 - LoopCounter, _
                            TitleColNumber).Range.Fields.Count = 0 OrElse myTest = 0 Then
                        Exit For
                    Else
                        myTest = 0
                        myCellsAbove = myCellsAbove + 1
                        myTableTitle(0) = TitleRowNumber - 1 - LoopCounter
                    End If
                Next LoopCounter
            Else
                ' Walks up counting consecutive non-empty, non-field cells with number-like text;
                ' an empty cell, a field, or plain text such as a heading ends the run. Here
                ' parentheses count only as a pair, so "(5" does not qualify.
                For LoopCounter = 0 To TitleRowNumber - 2
                    myCellText = myTable.Cell(TitleRowNumber - _
                        1 - LoopCounter, TitleColNumber).Range.Text
                    myLen = Len(myCellText)
                    If myLen > 2 Then
                        'remove cell/row mark
                        myCellText = Left(myCellText, myLen - 2)
                        If myTable.Cell(TitleRowNumber - _
                            1 - LoopCounter, TitleColNumber).Range.Fields.Count > 0 Then
                            Exit For
                        ElseIf IsNumeric(myCellText) OrElse _
                            (InStr(myCellText, "(") <> 0 AndAlso _
                            InStr(myCellText, ")") <> 0) OrElse _
                            InStr(myCellText, "%") <> 0 Then
                            'numeric value
                            myCellsAbove = myCellsAbove + 1
                            myTableTitle(0) = TitleRowNumber - 1 - LoopCounter
                        Else
                            Exit For
                        End If
                    Else
                        Exit For
                    End If
                Next LoopCounter

            End If

            ' A run shorter than two cells shows SelectRangeMessage and leaves the cell unchanged.
            If myCellsAbove > 1 Then
                'Cells are numeric or contain formula

                'insert field into selected table cell
                myLetterText = GetAlphaCol(TitleColNumber)
                myFullText = Chr(34) & myLetterText & CStr(myTableTitle(0))
                myLetterText2 = GetAlphaCol(TitleColNumber)
                myFullText = myFullText & ":" & myLetterText2 & CStr(TitleRowNumber - 1) & Chr(34)
                ' Example: a cell in column 3, row 6, with numbers in rows 2 to 5 and MenuFunction
                ' "SUM", gives "=SUM(" + GetAlphaCol(3) + "2:" + GetAlphaCol(3) + "5)". The range
                ' always ends at the row just above the cell.
                myFormula = "=" & My.Settings.MenuFunction & _
                    "(" & myLetterText & CStr(myTableTitle(0)) & ":" & myLetterText2 & _
                    CStr(TitleRowNumber - 1) & ")"
                myFormat = My.Settings.NumericString_Menu
                ' With a percent format, the result is multiplied by 100, so a sum of 0.25 becomes
                ' 25 before the format is applied.
                If InStr(myFormat, "%") <> 0 Then
                    myFormula = myFormula & "*100"
                End If
                ' Bookmarks in the cell are recorded before its text is cleared and re-added by
                ' PreserveBookMark once the field is in place, so these calls must stay in this
                ' order.
                CheckIfBookMarkExists()
                ' Emptying the cell first means InsertFormula leaves only the new field in it.
                wordApp.Selection.Cells(1).Range.Text = ""
                wordApp.Selection.InsertFormula(Formula:=myFormula, NumberFormat:= _
                    myFormat)
                PreserveBookMark()
            Else
                Call SelectRangeMessage()
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Works like SumCellsAbove, but along the row to the left: the range ends at the column just
    ''' left of the selected cell and starts at the leftmost qualifying column.
    ''' </summary>
    Friend Sub SumCellsLeft(ByVal myQSCellRange_3 As Microsoft.Office.Interop.Word.Cell)

        'insert field in selected table cell	  
        'logic - check for existing field in the cell to the left or whether
        'the cells to the left contain numeric values
        'then sum from the first cell to the left of the selected cell
        Dim myTableTitle() As Integer
        Dim myCellsLeft As Integer
        Dim TitleRowNumber As Integer
        Dim TitleColNumber As Integer
        Dim myTest As Integer
        Dim myCellText As String
        Dim myTable As Word.Table = wordApp.Selection.Tables(1)
        Dim myFormula As String
        Dim myFormat As String
        Dim myFullText As String
        Dim myLetterText As String
        Dim myLetterText2 As String
        Dim myLen As Integer

        Try
            TitleRowNumber = myQSCellRange_3.RowIndex
            TitleColNumber = myQSCellRange_3.ColumnIndex
            myCellText = Nothing
            QuickSumFound = False
            myCellsLeft = 0
            myTableTitle = {1}
            myTableTitle(0) = 0
            'check for field in cell immediately to the left of the selected cell

            If myTable.Cell(TitleRowNumber, TitleColNumber - 1).Range.Fields.Count > 0 Then
                ' Here QuickSumFound needs only the cell immediately to the left to hold a formula
                ' field; the second test repeats the same cell.
                myTest = InStr(myTable.Cell(TitleRowNumber, _
                    TitleColNumber - 1).Range.Fields(1).Code.Text, "=")
                If myTest > 0 Then
                    'now check if cell immediately to the left 
                    '    contains another formula
                    If myTable.Cell(TitleRowNumber, TitleColNumber - 1).Range.Fields.Count > 0 AndAlso _
                        myTest > 0 Then
                        QuickSumFound = True
                    End If
                End If
            End If

            If QuickSumFound Then  'cell contains a prior formula in the row
                ' Walks left from ColNo - 1, counting consecutive formula fields, down to column 1
                ' at most.
                For LoopCounter = 0 To TitleColNumber - 2
                    If myTable.Cell(TitleRowNumber, TitleColNumber - _
                        1 - LoopCounter).Range.Fields.Count > 0 Then
                        myTest = InStr(myTable.Cell(TitleRowNumber, _
                               TitleColNumber - 1 - LoopCounter).Range.Fields(1).Code.Text, "=")
                    Else
                        myTest = 0
                    End If
                    If myTable.Cell(TitleRowNumber, TitleColNumber - 1 - LoopCounter).Range.Fields.Count = 0 OrElse _
                            myTest = 0 Then
                        Exit For
                    Else
                        myTest = 0
                        myCellsLeft = myCellsLeft + 1
                        myTableTitle(0) = TitleColNumber - 1 - LoopCounter
                    End If
                Next LoopCounter
            Else
                ' Walks left counting consecutive number-like plain cells; an empty cell, a field
                ' or a text cell ends the run.
                For LoopCounter = 0 To TitleColNumber - 2
                    myCellText = myTable.Cell(TitleRowNumber, TitleColNumber - _
                        1 - LoopCounter).Range.Text
                    myLen = Len(myCellText)
                    If myLen > 2 Then
                        'remove cell/row mark
                        myCellText = Left(myCellText, myLen - 2)
                        If myTable.Cell(TitleRowNumber, TitleColNumber - _
                            1 - LoopCounter).Range.Fields.Count > 0 Then
                            Exit For
                        ElseIf IsNumeric(myCellText) OrElse _
                            (InStr(myCellText, "(") <> 0 AndAlso _
                            InStr(myCellText, ")") <> 0) OrElse _
                            InStr(myCellText, "%") <> 0 Then
                            'numeric value
                            myCellsLeft = myCellsLeft + 1
                            myTableTitle(0) = TitleColNumber - 1 - LoopCounter
                        Else
                            Exit For
                        End If
                    Else
                        Exit For
                    End If
                Next LoopCounter
            End If
            If myCellsLeft > 1 Then
                'Cells are numeric or contain formula

                'insert field into selected table cell
                myLetterText = GetAlphaCol(myTableTitle(0))
                myFullText = Chr(34) & myLetterText & CStr(TitleRowNumber)
                myLetterText2 = GetAlphaCol(TitleColNumber - 1)
                myFullText = myFullText & ":" & myLetterText2 & CStr(TitleRowNumber) & Chr(34)
                myFormula = "=" & My.Settings.MenuFunction & _
                    "(" & myLetterText & CStr(TitleRowNumber) & ":" & myLetterText2 & _
                    CStr(TitleRowNumber) & ")"
                myFormat = My.Settings.NumericString_Menu
                ' Same percent scaling as in SumCellsAbove: the formula is multiplied by 100 when
                ' the format contains "%".
                If InStr(myFormat, "%") <> 0 Then
                    myFormula = myFormula & "*100"
                End If
                ' Same save, clear, insert and restore order as in SumCellsAbove, so bookmarks in
                ' the cell survive the rewrite.
                CheckIfBookMarkExists()
                wordApp.Selection.Cells(1).Range.Text = ""
                wordApp.Selection.InsertFormula(Formula:=myFormula, NumberFormat:= _
                    myFormat)
                PreserveBookMark()
            Else
                Call SelectRangeMessage()
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Closes the formula list window and opens it again through LaunchViewFormulaWindow, so it
    ''' shows the formulas for the active form.
    ''' </summary>
    Friend Sub RestartFormulaWindowForm()

        Try
            'close and reopen the formula list form in order to
            'show the current form code for active form
            myFormLibrary.myFormulaWindow.Close()
            LaunchViewFormulaWindow()
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Records in myBMExists, myBMCount and myBMName the bookmarks lying within the cell that holds
    ''' the selection (outside a table, within the selection), before the caller rewrites it;
    ''' PreserveBookMark puts them back afterwards.
    ''' </summary>
    Friend Sub CheckIfBookMarkExists()

        ' Starts from the selection; inside a table it widens to the whole first cell, so
        ' bookmarks anywhere in that cell are found.
        Dim myRange As Word.Range = wordApp.Selection.Range

        Try
            If myRange.Information(Word.WdInformation.wdWithInTable) = True Then
                myRange = wordApp.Selection.Cells(1).Range
            End If
            ' Resetting first keeps names from an earlier call out of this one's list.
            myBMCount = 0
            myBMName = Nothing
            For Each myBookmark As Word.Bookmark In wordApp.ActiveDocument.Bookmarks
                ' InRange is true only when the bookmark lies entirely within myRange, so a
                ' bookmark reaching beyond the cell is not recorded.
                If myBookmark.Range.InRange(myRange) Then
                    ' The array grows one slot per match, and ReDim Preserve keeps earlier names.
                    ' Example: two bookmarks in the cell give myBMName(0) and myBMName(1), with
                    ' myBMCount 2.
                    ReDim Preserve myBMName(myBMCount)
                    myBMName(myBMCount) = myBookmark.Name
                    myBMCount = myBMCount + 1
                End If
            Next
            myBMExists = myBMCount > 0
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Re-adds the names recorded by CheckIfBookMarkExists over the current cell's contents, then
    ''' clears the shared bookmark state so the names are applied only once.
    ''' </summary>
    Friend Sub PreserveBookMark()

        Dim myWordRange As Word.Range = Nothing
        Dim myWordCell As Word.Cell
        Dim myWordCurrRange As Word.Range = wordApp.Selection.Range
        Dim LoopCounter As Integer

        Try

            If myBMExists Then
                myWordCurrRange.Select()
                'cell with cursor
                If myWordCurrRange.Information(Word.WdInformation.wdWithInTable) <> 0 Then
                    myWordCell = wordApp.Selection.Range.Cells(1)
                    myWordRange = myWordCell.Range
                    myWordRange.Select()
                    ' More than 2 characters means the cell has content besides its end mark, so
                    ' the end is pulled back one character and the bookmark spans the contents. An
                    ' empty cell gets a collapsed bookmark at its start.
                    If wordApp.Selection.Text.Length > 2 Then
                        wordApp.Selection.MoveEnd(Word.WdUnits.wdCharacter, -1)
                    Else
                        wordApp.Selection.Collapse(Word.WdCollapseDirection.wdCollapseStart)
                    End If
                    For LoopCounter = 0 To myBMCount - 1
                        ' Entries that are Nothing are skipped, so only names actually recorded
                        ' are added.
                        If Not myBMName(LoopCounter) Is Nothing Then
                            wordApp.Selection.Document.Bookmarks.Add(myBMName(LoopCounter), _
                                wordApp.Selection)
                        End If
                    Next
                End If
            Else
                Exit Sub
            End If
            ' Cleared only on the normal path; after an exception the names stay until the next
            ' CheckIfBookMarkExists resets them.
            myBMCount = 0
            myBMExists = False
            myBMName = Nothing
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            wordApp.ScreenUpdating = True
        End Try

    End Sub

End Module
