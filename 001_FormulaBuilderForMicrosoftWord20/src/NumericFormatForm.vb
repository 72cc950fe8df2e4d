' Rewrites the numbers in the selected cells of a Word table as formula fields that use a chosen
' numeric picture, and can put those cells back as they were. Pressing Enter runs SelectRange,
' which walks the rectangle of selected cells and records each cell's original text or field code,
' row and column. A cell that already holds one field goes straight to CreateNewField. Any other
' non-empty cell goes first to IsFieldPresent, which turns its text into a bare number.
' CreateNewField then inserts an = field with the picture shown in NumericFormatString. Undo,
' whether from the button or from declining the rounding warning, replays the recorded arrays
' through ReInsertData, so it depends on NumFormatArray, RowArray, ColumnArray, myNumCellCount and
' myRange from the last Enter.
Imports Word = Microsoft.Office.Interop.Word
Public Class NumericFormatForm
    Dim myApplication As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' myNumFormat and myNumDecimals hold the row and column at which GetResidentNumForm found the
    ''' resident format in OtherMacros.myNumFormatArray. They are strings, but SetRetainState
    ''' compares them as numbers.
    ''' </summary>
    Dim myNumDecimals As String
    Dim myNumFormat As String
    ''' <summary>
    ''' Report of cells that could not be converted. IsFieldPresent and CreateNewField add one line
    ''' per rejected cell, and SelectRange shows the whole report once after its loop.
    ''' </summary>
    Dim myNumNoBookMark As String = "The following table cell(s)" & vbCr & "could not be formated:"
    ''' <summary>
    ''' Set by IsFieldPresent when the cell text held a percent sign, so the number is divided by
    ''' 100 before it is formatted.
    ''' </summary>
    Dim myDataLoss As Boolean
    Dim myCellCount As Integer = 0
    Dim myDataNotNumeric As Boolean
    ''' <summary>
    ''' Set when a converted number has more decimal places than DecimalsComboBox allows, which
    ''' makes EnterButton_Click ask about rounding. It is cleared only in AdvisoryDataLoss.
    ''' </summary>
    Dim myRangeError As Boolean
    ''' <summary>
    ''' Parallel arrays filled by SelectRange, with one entry per visited cell in row-by-row order.
    ''' Entry x holds the cell's original text or field code and its table row and column, and
    ''' ReInsertData reads them back to undo.
    ''' </summary>
    Dim NumFormatArray() As String
    Dim RowArray() As Integer
    Dim ColumnArray() As Integer
    ''' <summary>
    ''' Cell count of the last selection. It sizes the three arrays and bounds the undo loop.
    ''' </summary>
    Dim myNumCellCount As Integer
    ''' <summary>
    ''' Result of CheckSelectionRange. False blocks the undo.
    ''' </summary>
    Dim myRangeCount As Boolean
    ''' <summary>
    ''' True once an undo has run or the rounding warning was declined. Load then drops
    ''' NumFormatArray so the Undo button stays hidden.
    ''' </summary>
    Dim RangeSwitch As Boolean
    ''' <summary>
    ''' True while the current cell already held exactly one field. It tells CreateNewField to apply
    ''' the percent adjustments and to keep the new field rather than turn it into plain text.
    ''' CreateNewField clears it after each insert.
    ''' </summary>
    Dim myRemoveFormat As Boolean
    ''' <summary>
    ''' Selection saved by SelectRange and selected again after the cell loop and after an undo,
    ''' because selecting each cell moves the Word selection away.
    ''' </summary>
    Dim myRange As Word.Range
    ''' <summary>
    ''' Registers this form as the open, active form and restores the last format, decimals and
    ''' picture.
    ''' </summary>
    Private Sub NumericFormatForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            myFormLibrary.myNumericFormatForm = Me           'Set myNumericFormatForm = Me
            MenuAction.FRTFormOpened = True          'Set the checking variable FRTFormOpened as True.
            myFormLibrary.FRTActiveForm = Me                                    'Set FRTActiveForm = Me
            Me.Icon = My.Resources.BSLogo          'Set the form icon.
            ' NF_Q1 chooses which of the two saved settings groups is loaded. EnterButton_Click
            ' writes only to the NF group.
            If My.Settings.NF_Q1 Then
                DecimalsComboBox.Text = My.Settings.DecimalSettingNF
                NumFormatComboBox.Text = My.Settings.NumericFormatNF
                NumericFormatString.Text = My.Settings.NumericStringNF
            Else
                DecimalsComboBox.Text = My.Settings.DecimalSetting_NF
                NumFormatComboBox.Text = My.Settings.NumericFormat_NF
                NumericFormatString.Text = My.Settings.NumericString_NF
            End If
            ' Only Custom lets the user type a picture. The other formats take theirs from the
            ' decimals choice, so the decimals controls are shown instead.
            If NumFormatComboBox.Text = "Custom" Then
                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatString.Enabled = True
            Else
                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatString.Enabled = False
            End If
            If RangeSwitch = True Then
                NumFormatArray = Nothing
            End If
            ' Undo is offered only while an earlier Enter has left recorded cells behind.
            If NumFormatArray IsNot Nothing Then            'A check to see if item has been formated.
                UndoButton1.Visible = True
            Else
                UndoButton1.Visible = False
            End If
            EnterButton.Focus()
            ' Tick calls TimerEventProcessor, which passes focus between this form and Word
            ' according to where the mouse is.
            AddHandler Timer1.Tick, AddressOf TimerEventProcessor             'Handle the Timer ticks.
            HelpProvider1.HelpNamespace = sProgramDir & "\" & myHelpFile
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            HelpProvider1.SetHelpKeyword(Me, "numeric-formatter.html")
            KryptonManager.GlobalPaletteMode = My.Settings.FormAppearance
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Undoes the registrations made in Load so other code sees no form open.
    ''' </summary>
    Private Sub NumericFormatForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            MenuAction.FRTFormOpened = False
            myFormLibrary.FRTActiveForm = Nothing
            myFormLibrary.myNumericFormatForm = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Sets the format and decimals boxes to match the resident format, using the table position
    ''' that GetResidentNumForm finds.
    ''' </summary>
    Private Sub SetRetainState()
        Call OtherMacros.myNumDecArray()
        Call GetResidentNumForm()
        Try
            ' No match leaves myNumFormat as Nothing, so the form falls back to Custom with 0
            ' decimals.
            If myNumFormat = Nothing Then
                Me.NumFormatComboBox.Text = "Custom"
                Me.DecimalsComboBox.Text = "0"
            Else
                ' The table row picks the format: 0 Standard, 1 Fixed, 2 Currency $, 3 Percent.
                ' SetFormatPanel uses the same order.
                If myNumFormat = 0 Then
                    Me.NumFormatComboBox.Text = "Standard"
                ElseIf myNumFormat = 1 Then
                    Me.NumFormatComboBox.Text = "Fixed"
                ElseIf myNumFormat = 2 Then
                    Me.NumFormatComboBox.Text = "Currency $"
                ElseIf myNumFormat = 3 Then
                    Me.NumFormatComboBox.Text = "Percent"
                End If
                ' Columns 0 to 6 are shown as that many decimals, while columns 7 and 8 are shown
                ' as 0 and 2. For example, a match at column 8 puts "2" in DecimalsComboBox.
                If myNumDecimals < 7 Then
                    Me.DecimalsComboBox.Text = myNumDecimals
                ElseIf myNumDecimals = 7 Then
                    Me.DecimalsComboBox.Text = "0"
                ElseIf myNumDecimals = 8 Then
                    Me.DecimalsComboBox.Text = "2"
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the picture string whenever the format or decimals choice changes. It reads
    ''' OtherMacros.myNumFormatArray at the row of the format and the column of the decimals.
    ''' </summary>
    Private Sub SetFormatPanel()
        Try
            Call OtherMacros.myNumDecArray()
            ' For Custom the typed picture is kept unchanged and only the controls are switched.
            If NumFormatComboBox.Text = "Custom" Then
                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatString.Enabled = True
            Else
                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatString.Enabled = False
                If NumFormatComboBox.Text = "Standard" Then
                    ' CInt throws if DecimalsComboBox does not hold a whole number, and the error
                    ' is caught below. For example, Fixed with "3" reads entry (1, 3).
                    NumericFormatString.Text = OtherMacros.myNumFormatArray(0, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = "Fixed" Then
                    NumericFormatString.Text = OtherMacros.myNumFormatArray(1, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = "Currency $" Then
                    NumericFormatString.Text = OtherMacros.myNumFormatArray(2, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = "Percent" Then
                    NumericFormatString.Text = OtherMacros.myNumFormatArray(3, CInt(DecimalsComboBox.Text))
                End If
            End If
            EnterButton.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Scans all 4 × 9 entries of OtherMacros.myNumFormatArray for MenuAction.ResidentNumFormat.
    ''' There is no early exit, so a later equal entry overwrites an earlier match.
    ''' </summary>
    Private Sub GetResidentNumForm()
        ' Both are cleared first so that a match from an earlier call is not reused when nothing
        ' matches now.
        myNumFormat = Nothing
        myNumDecimals = Nothing
        Dim x, y As Integer
        Dim myNumFormatInArray As String
        Try
            For x = 0 To 3
                For y = 0 To 8
                    myNumFormatInArray = OtherMacros.myNumFormatArray(x, y)
                    If MenuAction.ResidentNumFormat = myNumFormatInArray Then
                        myNumFormat = x
                        myNumDecimals = y
                    End If
                Next y
            Next x
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Visits every cell from the top-left to the bottom-right selected cell. It records each cell
    ''' for undo and sends non-empty cells on to be converted.
    ''' </summary>
    Private Sub SelectRange()
        Dim i, j, myTRow, myBRow, myLColumn, myRColumn As Integer
        Dim myDataString As String
        Dim myDataStringLength As Integer
        Dim myEqualPos As Integer
        Dim myBookMarkName As String
        Dim myCells As Word.Cells
        Dim myTable As Word.Table
        Dim x As Integer
        Try
            ' Screen updating is turned off while each cell is selected in turn, and turned back
            ' on after the loop or in the handler.
            myApplication.ScreenUpdating = False
            myEqualPos = 0
            myNumCellCount = 0
            myCells = myApplication.Selection.Cells
            ' Tables(1) needs the selection to be inside a table. EnterButton_Click checks this
            ' before calling.
            myTable = myApplication.Selection.Tables(1)
            myRange = myApplication.Selection.Range
            myNumCellCount = myCells.Count
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = myNumCellCount
            ' Arrays are sized to the selection's cell count, and x indexes them in the same
            ' row-by-row order that ReInsertData replays.
            ReDim NumFormatArray(myNumCellCount - 1)
            ReDim RowArray(myNumCellCount - 1)
            ReDim ColumnArray(myNumCellCount - 1)
            ' The first and last selected cells give the corners of the rectangle that the loops
            ' walk.
            myTRow = myCells(1).RowIndex
            myBRow = myCells(Me.myNumCellCount).RowIndex
            myLColumn = myCells(1).ColumnIndex
            myRColumn = myCells(Me.myNumCellCount).ColumnIndex
            j = myTRow
            i = myLColumn
            x = 0
            For j = myTRow To myBRow
                For i = myLColumn To myRColumn
                    ' Each cell is selected because IsFieldPresent, CreateNewField and the
                    ' bookmark helpers all work on the current Selection.
                    myTable.Cell(j, i).Select()
                    myDataString = myApplication.Selection.Range.Text
                    myDataStringLength = Len(myDataString)
                    ' Word ends every cell's text with a two-character end-of-cell mark, so a
                    ' length of 2 means an empty cell and Left(length - 2) strips the mark.
                    If myDataStringLength <> 2 Then
                        NumFormatArray(x) = Strings.Left(myDataString, myDataStringLength - 2)
                        RowArray(x) = j
                        ColumnArray(x) = i
                        ' A cell holding one field is re-formatted from its field code rather than
                        ' from its shown text. NumFormatArray then keeps the code so undo can
                        ' rebuild the field.
                        If myApplication.Selection.Fields.Count = 1 Then
                            myRemoveFormat = True
                            NumFormatArray(x) = Trim(myApplication.Selection.Fields(1).Code.Text)
                            ' The part before the first backslash is the expression and the rest
                            ' is the old picture switch. For example, =A1 \# "0.00" gives
                            ' myBookMarkName "=A1".
                            myEqualPos = InStr(NumFormatArray(x), "\")
                            If myEqualPos > 0 Then
                                myBookMarkName = Trim(Strings.Left(NumFormatArray(x), (myEqualPos - 1)))
                            Else
                                myBookMarkName = NumFormatArray(x)
                            End If
                            Call OtherMacros.CheckIfBookMarkExists()
                            ' The old field is deleted before CreateNewField inserts its
                            ' replacement into the same selection.
                            myApplication.Selection.Fields(1).Delete()
                            Call CreateNewField(myBookMarkName, myDataString)
                            myEqualPos = 0
                        Else
                            Call OtherMacros.CheckIfBookMarkExists()
                            Call IsFieldPresent(myDataString)
                            myCellCount = 0
                        End If
                    Else
                        ' Empty cells are still recorded with their position, so undo writes them
                        ' back as empty.
                        NumFormatArray(x) = ""
                        RowArray(x) = j
                        ColumnArray(x) = i
                    End If
                    x = x + 1
                    ProgressBar1.Value = ProgressBar1.Value + 1
                Next i
            Next j
            ' The report is shown once for the whole run. The header is then reset so the next run
            ' starts with no cell lines.
            myRange.Select()
            ProgressBar1.Value = 0
            myApplication.ScreenUpdating = True
            If myDataNotNumeric = True Then
                MsgBox(myNumNoBookMark)
                myDataNotNumeric = False
                myNumNoBookMark = Nothing
                myNumNoBookMark = "The following table cell(s)" & vbCr & "cannot be formated:"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Turns a cell's shown text into a bare number and passes it to CreateNewField as an =
    ''' expression, or adds the cell to the report when no number can be made.
    ''' </summary>
    Private Sub IsFieldPresent(ByVal myCellRangeText As String)
        Dim myCellValue As String
        Dim myCellTextString As String
        Dim Length As Single
        Dim Location As Single
        Dim myCharector As Char
        Dim myAscii As Single
        Dim myRemainingChars As Single
        Try
            ' myCellTextString is the text without the end-of-cell mark and is used for the report
            ' and the percent test. The character loop below walks the full text.
            myCellTextString = Strings.Left(myCellRangeText, Len(myCellRangeText) - 2)
            Length = Len(myCellRangeText)
            myCellCount = 0
            myRemainingChars = 0
            myDataLoss = False
            If Length > 0 Then
                ' Digits, the minus sign and the point are kept. The dollar sign, comma, closing
                ' parenthesis, space and non-breaking space are dropped. An opening parenthesis
                ' becomes a minus sign, and a percent sign sets myDataLoss. For example,
                ' "(1,234.50)" becomes "-1234.50".
                For Location = 0 To Length - 1
                    myCharector = myCellRangeText.Chars(Location)
                    myAscii = Asc(myCharector)
                    If myAscii = 45 Or myAscii = 46 Or (myAscii >= 48 And myAscii <= 57) Then
                        myCellValue = myCellValue & (myCharector)
                    ElseIf myAscii = 36 Or myAscii = 44 Or myAscii = 41 Or myAscii = 32 Or myAscii = 160 Then
                        'Currency signs, separators and spaces are skipped.
                    ElseIf myAscii = 40 Then
                        myCellValue = myCellValue & "-"  'Negative Numbers with or without "-".
                    ElseIf myAscii = 37 Then
                        myDataLoss = True
                    Else
                        ' The two end-of-cell characters fall into this count too, because the
                        ' loop runs over the full text. So a cell passes the test below with at
                        ' most one other unrecognised character.
                        myRemainingChars = myRemainingChars + 1
                    End If
                Next Location
            End If
            If myRemainingChars > 3 Then
                Call DetermineCellAddress()
                myNumNoBookMark = myNumNoBookMark & vbCr & myCellAddress & " - " & Strings.Left(myCellTextString, 18)
                myDataNotNumeric = True
                myRemainingChars = 0
                Exit Sub
            End If
            ''''' Check fields present and handle data type mismatches in cells
            If IsNumeric(myCellValue) Then
                If myDataLoss = True Then
                    myCellValue = Val(myCellValue) / 100
                End If
                If Me.NumFormatComboBox.Text = "Percent" Then
                    myCellValue = Val(myCellValue) * 100
                End If
                Dim x As Integer
                ' Counts the digits after the point. For example, "-1234.50" has its point at
                ' position 6 of 8, giving 2 places, which exceeds a decimals choice of 1 and sets
                ' myRangeError.
                x = InStr(Trim(myCellValue), ".")
                If x > 0 Then
                    If Len(myCellValue) - x > Val(DecimalsComboBox.Text) Then
                        myRangeError = True
                    End If
                End If
                myCellValue = "=" & myCellValue
                CreateNewField(myCellValue, myCellTextString)
            Else
                Call DetermineCellAddress()
                myNumNoBookMark = myNumNoBookMark & vbCr & myCellAddress & " - " & Strings.Left(myCellTextString, 18)
                myDataNotNumeric = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the expression as a formula field with the current picture. A cell that held plain
    ''' text gets its result written back as plain text, while a cell that held a field keeps the
    ''' new field.
    ''' </summary>
    Private Sub CreateNewField(ByVal field As String, ByVal textRange As String)
        Dim myCellValue As Object = Nothing
        Dim myCellText As Object = Nothing
        Dim insertPos As Integer
        Dim QuotePosR As Integer
        Try
            ' A bare "=" means no number was found, so the cell is only reported.
            If field <> "=" Then
                myApplication.Selection.Text = Nothing
                myCellValue = field
                myCellText = NumericFormatString.Text
                If myRemoveFormat = True Then
                    ' A percent picture needs the stored value scaled up. For example, "=0.25"
                    ' becomes "=(0.25)*100", while an expression that already contains *100 is
                    ' left as it is.
                    If InStr(myCellText, "%") <> 0 Then
                        insertPos = 0
                        If InStr(myCellValue, "*100") <> 0 Then
                        Else
                            insertPos = InStr(myCellValue, "=")
                            myCellValue = Mid(myCellValue, insertPos, 1) &
                                         "(" & Mid(myCellValue, insertPos + 1, Len(myCellValue) - (insertPos - 1)) & ")*100"
                        End If
                    End If
                    ' The old text showed a percent. A wrap just added is taken off again, leaving
                    ' "=(X)"; otherwise "=25" becomes "=(25)/100". A percent picture keeps the *100
                    ' the formula already had.
                    If InStr(textRange, "%") <> 0 AndAlso (InStr(myCellText, "%") = 0 OrElse insertPos > 0) Then
                        If InStr(myCellValue, ")*100") <> 0 Then
                            myCellValue = myCellValue.replace(")*100", ")")
                        Else
                            QuotePosR = InStr(myCellValue, "=")
                            myCellValue = Mid(myCellValue, QuotePosR, 1) &
                                ("(") & Mid(myCellValue, (QuotePosR + 1), Len(myCellValue) _
                                - (QuotePosR - 1)) & (")/100")
                        End If
                    End If
                End If
                ' InsertFormula replaces the selection with an = field whose picture is
                ' myCellText.
                myApplication.Selection.InsertFormula(myCellValue, myCellText)
                myCellValue = Nothing
                myCellText = Nothing
                ' A cell that held a field keeps the new field so it can still be recalculated.
                ' The bookmark helpers are called in the same way in both branches.
                If myRemoveFormat = True Then
                    myRemoveFormat = False
                    Call OtherMacros.PreserveBookMark()
                    myApplication.Selection.StartOf()
                Else
                    ' For a cell that held text, the field's shown result replaces the field,
                    ' which leaves formatted plain text in the cell.
                    myApplication.Selection.Cells(1).Select()
                    Dim myCellValueText As String
                    myCellValueText = myApplication.Selection.Fields(1).Result.Text
                    myApplication.Selection.Fields(1).Delete()
                    myApplication.Selection.InsertAfter(myCellValueText)
                    Call OtherMacros.PreserveBookMark()
                    myApplication.Selection.StartOf()
                End If
            Else
                Call DetermineCellAddress()
                myNumNoBookMark = myNumNoBookMark & vbCr & myCellAddress
                myDataNotNumeric = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Gives this form the focus while the mouse is over it and hands activation back to Word when
    ''' the mouse leaves, so the user can work in either window.
    ''' </summary>
    Private Sub TimerEventProcessor()
        Dim mySelected As Boolean
        Dim myMouse As Point = MousePosition
        If myMouse.X >= Me.Left AndAlso myMouse.Y >= Me.Top AndAlso
           myMouse.X < Me.Right AndAlso myMouse.Y < Me.Bottom Then
            mySelected = True
        Else
            mySelected = False
        End If
        Try
            If mySelected Then
                If Not Me.WindowActive Then
                    Me.Focus()
                End If
            Else
                If Me.WindowActive Then
                    myApplication.Activate()
                End If
            End If
        Catch ex As Exception
            ' The timer is stopped before the error box so the box is not raised again on every
            ' tick.
            Timer1.Enabled = False
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes every recorded cell back by its row and column, in the order SelectRange recorded
    ''' them. It undoes the last Enter only while the table still has that layout.
    ''' </summary>
    Private Sub ReInsertData()
        Dim I As Integer
        Dim myString As Object = Nothing
        Dim myFormula As Object = Nothing
        Dim myTable As Word.Table
        Dim myEqualPos As Integer
        Dim mySlashPos As Integer
        Try
            myTable = myApplication.Selection.Tables(1)
            ProgressBar1.Maximum = myNumCellCount
            ProgressBar1.Value = myNumCellCount
            myApplication.ScreenUpdating = False
            For I = 0 To myNumCellCount - 1
                myTable.Cell(RowArray(I), ColumnArray(I)).Select()
                ' The recorded entry decides how to rebuild the cell: an = expression without a
                ' switch becomes a formula field with no picture, an entry with a backslash
                ' becomes a formula field with its old picture, and anything else goes back as
                ' plain text.
                myEqualPos = InStr(Trim(NumFormatArray(I)), "=")
                mySlashPos = InStr(Trim(NumFormatArray(I)), "\")
                Call OtherMacros.CheckIfBookMarkExists()
                If myEqualPos > 0 AndAlso mySlashPos = 0 Then
                    myApplication.Selection.Range.Text = ""
                    myString = NumFormatArray(I)
                    myApplication.Selection.InsertFormula(myString)
                    Call OtherMacros.PreserveBookMark()
                ElseIf mySlashPos > 0 Then
                    myApplication.Selection.Range.Text = ""
                    myString = Trim(Strings.Left(NumFormatArray(I), _
                                mySlashPos - 1))
                    ' Skips the backslash and the switch letter after it. For example, =A1 \#
                    ' "0.00" gives "=A1" and the picture 0.00 once the quotes are removed.
                    myFormula = Trim(Mid(NumFormatArray(I), _
                                mySlashPos + 2))
                    myFormula = myFormula.Replace(Chr(34), "")
                    myApplication.Selection.InsertFormula(myString, myFormula)
                    Call OtherMacros.PreserveBookMark()
                    myString = Nothing
                    myFormula = Nothing
                Else
                    myApplication.Selection.Range.Text = NumFormatArray(I)
                    Call OtherMacros.PreserveBookMark()
                End If
                ' The bookmark state held in OtherMacros is cleared after each cell so that it
                ' does not carry over to the next one.
                OtherMacros.myBMCount = 0
                OtherMacros.myBMExists = False
                OtherMacros.myBMName = Nothing
                ' The bar starts full and counts down as the cells are restored.
                ProgressBar1.Value -= 1
            Next
            myRange.Select()
            myApplication.ScreenUpdating = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Asks whether to keep a result that lost decimal places. No restores the cells at once and
    ''' drops the undo record, while Yes keeps the result and offers Undo.
    ''' </summary>
    Private Sub AdvisoryDataLoss()
        Try
            Dim msg As String
            msg = "Some data will be lost due to rounding." _
                      & vbCr & "Do you want to Continue?"
            Dim response As DialogResult
            ' Display message.
            Dim ctitle As String
            ctitle = "Warning"
            response = MessageBox.Show(msg, ctitle, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            ' The undo runs while the recorded arrays are still present, and only then are they
            ' released.
            If response = DialogResult.No Then                    ' "User chose No."
                ReInsertData()
                RangeSwitch = True
                UndoButton1.Visible = False
                NumFormatArray = Nothing
                myRangeError = False
                Exit Sub
            Else
                RangeSwitch = False
                UndoButton1.Visible = True
                myRangeError = False
            End If                                      ' "User chose Yes."
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Tells the user to put the cursor in the formatted table before undoing.
    ''' </summary>
    Private Sub AdvisorySelect()
        Try
            Dim msg As String
            msg = "Please click anywhere in the table" & vbCr & _
                  "you performed the last numeric" & vbCr & _
                  "formatting operation.  If the table" & vbCr & _
                  "has been modified or deleted don't" & vbCr & _
                  "continue with this option."
            ' Display message.
            Dim ctitle As String
            ctitle = "Warning"
            MessageBox.Show(msg, ctitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Checks only that the table now under the cursor has at least the row and column of the last
    ''' recorded cell. Cell contents are not compared.
    ''' </summary>
    Private Sub CheckSelectionRange()
        Dim myRowCount2 As Integer = myNumCellCount
        Dim myTRowCount As Integer = myApplication.Selection.Tables(1).Rows.Count
        Dim myTColumnCount As Integer = myApplication.Selection.Tables(1).Columns.Count
        Try
            ' The last entry holds the bottom-right cell because SelectRange records cells row by
            ' row. For example, recorded cells ending at row 4, column 3 need a table with at
            ' least 4 rows and 3 columns.
            If myTRowCount >= RowArray(myRowCount2 - 1) AndAlso myTColumnCount >= ColumnArray(myRowCount2 - 1) Then
                myRangeCount = True
            Else
                myRangeCount = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    ''' <summary>
    ''' Shown when CheckSelectionRange finds the table too small for the recorded cells.
    ''' </summary>
    Private Sub AdvisorySelectAgain()
        Try
            Dim msg As String
            msg = "The table selected to undo the" & vbCr & _
                  "last numeric formatting operation" & vbCr & _
                  "has either been modified or is" & vbCr & _
                  "the wrong table.  Don't choose the" & vbCr & _
                  "option if the table has been modified." & vbCr & _
                  "Otherwise, select the correct table" & vbCr & _
                  "and try again."
            ' Display message.
            Dim ctitle As String
            ctitle = "Warning"
            MessageBox.Show(msg, ctitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    '''''''''''''''''' Formula Bar Buttons Click Events '''''''''''''''
    Private Sub EnterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterButton.Click
        Try                                                      'Format the cells in the Table for the number format selected
            ' Selection.Information reports whether the cursor is in a table. Outside one, nothing
            ' is changed.
            If myApplication.Selection.Information(Word.WdInformation.wdWithInTable) = False Then
                Dim msg As String
                msg = "You must select a range in a table to use this option."
                Dim ctitle As String
                ctitle = "Invalid Selection"
                Dim style
                style = vbOKOnly + vbInformation
                Dim response
                response = MsgBox(msg, style, ctitle)
                Exit Sub
            Else
                Call SelectRange()
                ' The choices are saved after the cells are processed, so the next Load restores
                ' them from the NF settings group.
                With My.Settings
                    .NumericFormatNF = Me.NumFormatComboBox.Text
                    .NumericStringNF = Me.NumericFormatString.Text
                    .DecimalSettingNF = Me.DecimalsComboBox.Text
                End With
                ' On a rounding loss the user decides through AdvisoryDataLoss whether Undo stays
                ' available. Otherwise Undo is offered at once.
                If myRangeError = True Then
                    Call AdvisoryDataLoss()
                    Exit Sub
                Else
                    RangeSwitch = False
                    UndoButton1.Visible = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    '''''''''''''' Menu Items Click Events '''''''''''''''''
    Private Sub KryptonContextMenuItem1_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem1.Click
        ' Each format menu item puts its own text in NumFormatComboBox, so its text must match a
        ' name that SetFormatPanel tests for.
        Try
            Me.NumFormatComboBox.Text = KryptonContextMenuItem1.Text  'Standard
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem2_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem2.Click
        Try
            Me.NumFormatComboBox.Text = KryptonContextMenuItem2.Text   'Fixed
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem3_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem3.Click
        Try
            Me.NumFormatComboBox.Text = KryptonContextMenuItem3.Text  ' "Currency $" 
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem4_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem4.Click
        Try
            Me.NumFormatComboBox.Text = KryptonContextMenuItem4.Text  'Percent 
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem5_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem5.Click
        Try
            Me.NumFormatComboBox.Text = KryptonContextMenuItem5.Text  'Custom
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem6_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem6.Click
        Try
            ' Each decimals menu item puts its text in DecimalsComboBox, where SetFormatPanel
            ' turns it into a table column with CInt.
            Me.DecimalsComboBox.Text = KryptonContextMenuItem6.Text ' "0" 
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem7_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem7.Click
        Try
            Me.DecimalsComboBox.Text = KryptonContextMenuItem7.Text  'Decimal 1
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem8_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem8.Click
        Try
            Me.DecimalsComboBox.Text = KryptonContextMenuItem8.Text  'Decimal 2
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem9_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem9.Click
        Try
            Me.DecimalsComboBox.Text = KryptonContextMenuItem9.Text  'Decimal 3
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem10_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem10.Click
        Try
            Me.DecimalsComboBox.Text = KryptonContextMenuItem10.Text  'Decimal 4
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem11_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem11.Click
        Try
            Me.DecimalsComboBox.Text = KryptonContextMenuItem11.Text  'Decimal 5
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub KryptonContextMenuItem12_Click(sender As Object, e As EventArgs) Handles KryptonContextMenuItem12.Click
        Try
            Me.DecimalsComboBox.Text = KryptonContextMenuItem12.Text  'Decimal 6
            Call SetFormatPanel()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    '''''''' Button Click for Undo Last Numeric Format '''''''''''
    Private Sub UndoButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                             Handles UndoButton1.Click
        ' Screen updating is turned off during the undo and back on before each message and at the
        ' end.
        Try
            myApplication.ScreenUpdating = False
            If myApplication.Selection.Range.Information(Word.WdInformation.wdWithInTable) = False Then
                myApplication.ScreenUpdating = True
                Call AdvisorySelect()
                Exit Sub
            Else
                ' The size check must pass before anything is rewritten, because ReInsertData
                ' addresses cells by the recorded row and column.
                Call CheckSelectionRange()
                If myRangeCount = False Then
                    myApplication.ScreenUpdating = True
                    Call AdvisorySelectAgain()
                    Exit Sub
                Else
                    ' After the restore, Undo is hidden and RangeSwitch is set, so the same record
                    ' cannot be replayed.
                    Call ReInsertData()
                    UndoButton1.Visible = False
                    RangeSwitch = True
                    EnterButton.Focus()
                    myApplication.ScreenUpdating = True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
    Private Sub HelpLabel_Click(sender As System.Object, e As System.EventArgs) Handles HelpLabel.Click
        ' Opens the same help topic that HelpProvider1 shows for F1.
        Try
            Help.ShowHelp(Me, sProgramDir & "\" & myHelpFile, _
            HelpNavigator.Topic, "numeric-formatter.html")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApplication.ScreenUpdating = True
        End Try
    End Sub
End Class
