' Runs a floating helper window for writing Word formulas. Operator buttons, the function list and
' the bookmark list all edit a formula text box, and the Enter button writes the result into the
' document. Inside a table cell it is written as a table formula; anywhere else it becomes an
' expression field with a numeric format. Winsharebox and StoreFocusPosition hold a copy of the
' formula text and caret, taken on lost focus and after each edit, so later inserts land where the
' caret was before focus moved to Word. The format and decimals drop-downs map to and from the
' TableFormulaModule.Labels grid. Every handler catches its own exceptions, shows the message and
' turns Word screen updating back on.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.VisualBasic.CallType
Imports System.ComponentModel


Public Class FormulaBuilderForm
    Private _WindowNonSelectable As System.Windows.Forms.Control
    Private _FBSetting As Object

    ''' <summary>
    ''' Word application object, taken from the add-in when the form is constructed and used for
    ''' every selection, field and bookmark operation below.
    ''' </summary>
    Private myApp As Word.Application = AddInAccessor.GetAddIn().Application

    ''' <summary>
    ''' Handlers below are wired to these two list boxes by WithEvents, but the selected item is
    ''' read from FunctionListBox and BookmarkListBox.
    ''' </summary>
    Friend WithEvents MyFunctionListBox As New System.Windows.Forms.ListBox
    Friend WithEvents MyBookmarkListBox As New System.Windows.Forms.ListBox
    ''' <summary>
    ''' Toggle for BookmarkFunctionButton: True means the next click shows the bookmark tools, False
    ''' means it shows the function list again.
    ''' </summary>
    Private FirstClick As Boolean = True
    Friend _bookmarkExists As Boolean = False
    Private BiasString As String
    Private HighlightText As String
    ''' <summary>
    ''' Caret index in the formula box, taken when focus leaves it or after an insert; list and
    ''' operator inserts go at this index.
    ''' </summary>
    Private StoreFocusPosition As Integer
    ''' <summary>
    ''' Copy of the formula box text taken alongside StoreFocusPosition; String.Insert is applied to
    ''' this copy, so it has to be set before a list insert runs.
    ''' </summary>
    Private Winsharebox As String
    Friend _pendingFormula As String = Nothing
    Private HighlightRange As Word.Range
    Private ShadedRange As Word.Range
    ''' <summary>
    ''' Shading color index of the range shaded outside a table, saved by HighlightSelectedCells
    ''' before it is replaced.
    ''' </summary>
    Private HighlightedTableBackColor As Integer = 0
    Private Highlighted As Boolean = False
    Private TextBoxText As Word.Range = Nothing

    ''' <summary>
    ''' Parallel arrays of row and column indexes (as strings) and saved shading color indexes, one
    ''' entry per highlighted table cell; HighlightCount gives the number of entries in use.
    ''' </summary>
    Private TableRows() As String = Nothing
    Private TableColumns() As String = Nothing
    Private TableColorMap() As String = Nothing
    Private HighlightCount As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Form load, close and delete-bookmark clicks are wired here by AddHandler instead of
        ' Handles clauses.
        AddHandler Me.FormClosed, AddressOf FormulaBuilderForm_FormClosed
        AddHandler Me.Load, AddressOf FormulaBuilderForm_Load
        AddHandler DeleteBookmarkButton.Click, AddressOf DeleteBookmarkButton_Click
    End Sub


#Region "Subroutines"


    ''' <summary>
    ''' When the FB_Q1 setting is on, a selection change inside a table turns on table mode and adds
    ''' a reference to the formula through FormulaInserter. Outside a table, or with the setting
    ''' off, nothing happens.
    ''' </summary>
    Private Sub WordApp_WindowSelectionChange(ByVal Sel As Microsoft.Office.Interop.Word.Selection, ByRef Cancel As Boolean)

        Try

            If SettingsAccess.GetSettings().FB_Q1 = False Then
                Exit Sub
            End If

            If myApp.Selection.Information(WdInformation.wdWithInTable) = False Then
                Exit Sub
            End If

            ' Table mode must be set before the insert call so FormulaInserter treats the
            ' selection as table cells.
            FormulaInserter._isTableMode = True
            FormulaInserter.InsertReferenceIntoFormula()

        Catch ex As Exception
            ' Screen updating is turned back on in every Catch so that a failure after it was
            ' switched off does not leave Word's display frozen.
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try


    End Sub

    Private Sub ConfirmNewCell()

        Try
            Dim Msgbutton As DialogResult

            Dim sMsg As String = ResourceDecoder.DecryptString(708576817)
            Dim sTitle As String = ResourceDecoder.DecryptString(708577742)

            Msgbutton = MessageBox.Show(sMsg, sTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Msgbutton = DialogResult.No Then
                Exit Sub
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try

    End Sub


    ''' <summary>
    ''' Builds formula and inserts into selected cell
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InsertFormulaField()

        ' Holds the selection as it was on entry; it is reselected before inserting and its range
        ' is selected again at the end, so the user's place in the document is restored.
        Dim myFallBackRange As Word.Range
        Dim myFormulaText As Word.Range
        Try

            myFallBackRange = myApp.Selection.Range
            Dim myFunctionStr As Object = NumericFormatTextBox.Text
            Dim FMap As Object = FormulaTextBox.Text
            Dim FL As Integer = Len(FMap)
            ' Reads the formula's last character through a late-bound call with index FL - 1, the
            ' zero-based last position.
            Dim ChkStr As Char = CChar(CallByName(FMap, ResourceDecoder.DecryptString(708577772), CallType.Get, FL - 1))
            Dim ChkAsc As Integer = Asc(ChkStr)

            ' And binds tighter than Or, so the check rejects a formula whose last character is
            ' '(', '*', '+', ',', '-', '/', or one of ':' to '@' in ASCII. For example, a formula
            ' ending in '+' (43) shows the error and nothing is inserted.
            If ChkAsc = 40 _
            Or ChkAsc >= 42 And ChkAsc <= 45 _
            Or ChkAsc = 47 _
            Or ChkAsc >= 58 And ChkAsc <= 64 Then

                MessageBox.Show(ResourceDecoder.DecryptString(708577688), _
                                ResourceDecoder.DecryptString(708582787), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If

            Dim The_Int As Integer

            ' When the numeric format contains one decoded marker and the formula lacks another,
            ' the formula is rewritten around the first occurrence of the text the Clear button
            ' resets it to. The rewrite keeps the character at that position, adds the text the
            ' open-paren button inserts, then the rest of the formula, then a closing decoded
            ' text. For example, with that text at position 1 of a 6-character formula, the result
            ' is character 1, the open-paren text, characters 2 through 6, and the closing text.
            If InStr(CStr(myFunctionStr), ResourceDecoder.DecryptString(708577654)) <> 0 Then

                If InStr(CStr(FMap), ResourceDecoder.DecryptString(708577662)) = 0 Then

                    The_Int = InStr(CStr(FMap), ResourceDecoder.DecryptString(708576879))
                    FMap = Mid(CStr(FMap), The_Int, 1) & ResourceDecoder.DecryptString(708577227) & Mid(CStr(FMap), The_Int + 1, Len(FMap) - (The_Int - 1)) & ResourceDecoder.DecryptString(708577643)

                End If

            End If

            myFallBackRange.Select()
            myFormulaText = myApp.Selection.Range

            If myFallBackRange.Information(WdInformation.wdWithInTable) = True Then

                ' A multi-cell selection cannot take a single formula, so the user is told and the
                ' method returns before any change.
                If myFormulaText.Cells.Count > 1 Then
                    Dim sMsg As String = ResourceDecoder.DecryptString(708577559)
                    Dim sTitle As String = ResourceDecoder.DecryptString(708584957)

                    MessageBox.Show(sMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Exit Sub
                Else
                    Dim mystr As InsertWarning = New InsertWarning

                    ' The cell's text is compared with a fixed decoded value; when it differs, the
                    ' InsertWarning dialog decides what happens. Yes replaces the cell's contents.
                    ' No keeps them and adds the formula after an inserted separator. Any other
                    ' result leaves the cell alone.
                    If myFormulaText.Cells.Item(1).Range.Text <> ResourceDecoder.DecryptString(708577533) Then
                        mystr.ShowDialog()
                        If mystr.DialogResult = DialogResult.Yes Then
                            ' Yes path: the whole cell is selected and its content deleted before
                            ' the formula goes in, so the cell ends up holding only the formula.
                            myApp.Selection.Cells.Item(1).Select()
                            TableFormulaModule.jy()
                            myApp.Selection.Delete()
                            myApp.Selection.InsertFormula(FMap, myFunctionStr)
                        ElseIf mystr.DialogResult = DialogResult.No Then
                            ' No path: the current range is saved before TableFormulaModule.jy()
                            ' runs and selected again afterwards. The formula then goes in one
                            ' character to the right of the inserted text.
                            myApp.Selection.Range.Select()
                            Dim rngeSaveActiveCell As Word.Range = myApp.Selection.Range
                            TableFormulaModule.jy()
                            rngeSaveActiveCell.Select()
                            myApp.Selection.InsertAfter(ResourceDecoder.DecryptString(708582679))
                            myApp.Selection.MoveRight(Word.WdUnits.wdCharacter, 1)
                            myApp.Selection.InsertFormula(FMap, myFunctionStr)
                        Else
                            Exit Sub
                        End If
                    Else
                        myApp.Selection.InsertFormula(FMap, myFunctionStr)
                        ' Places the caret past the end of the formula box after inserting into a
                        ' cell that matched the decoded value.
                        FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
                    End If
                    mystr = Nothing
                End If
            Else
                ' Outside a table the formula goes in as an expression field. The first character
                ' of the formula text is dropped, a decoded separator is added, and the numeric
                ' format is appended in double quotes. For example, a formula box of "=X" with
                ' format F gives the field code X, then the separator, then "F" in quotes.
                TableFormulaModule.jy()
                FMap = Microsoft.VisualBasic.Right(CStr(FMap), Microsoft.VisualBasic.Len(FMap) - 1)
                FMap = FMap & ResourceDecoder.DecryptString(708577508) & """"
                FMap = FMap & myFunctionStr
                FMap = FMap & """"
                Dim docFields As Word.Fields = myApp.ActiveDocument.Fields
                Dim addField As Word.Range = myApp.Selection.Range
                ' The final True is Fields.Add's PreserveFormatting argument.
                docFields.Add(addField, WdFieldType.wdFieldExpression, FMap, True)
            End If

            FormulaInserter._isTableMode = False

            ' Bookmarks queued in TableFormulaModule are written after the formula. The flag and
            ' name list are then cleared so the same bookmarks are not written again on the next
            ' insert.
            If TableFormulaModule._hasBookmarks = True Then
                TableFormulaModule.InsertBookmarks()
                TableFormulaModule._hasBookmarks = False
                TableFormulaModule._bookmarkNames = Nothing
            End If

            myFormulaText.Select()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Searches the 4-by-9 Labels grid (rows 0 to 3, columns 0 to 8) for MenuAction._statusText. It
    ''' stores the matching row in BiasString and the column in HighlightText; both are strings
    ''' holding the numbers. When several cells match, the last one found in row-major order wins.
    ''' With no match both stay Nothing.
    ''' </summary>
    Private Sub LocateFormatIndex()

        BiasString = Nothing
        HighlightText = Nothing
        Try

            Dim TestString As String
            Dim colNumb, rowNumb As Integer
            Do Until rowNumb = 4
                colNumb = 0
                Do Until colNumb = 9
                    TestString = TableFormulaModule.Labels(rowNumb, colNumb)
                    If MenuAction._statusText = TestString Then
                        BiasString = rowNumb
                        HighlightText = colNumb
                    End If
                    colNumb = colNumb + 1
                Loop
                rowNumb = rowNumb + 1
            Loop

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try


    End Sub

    ''' <summary>
    ''' Sets the two drop-down captions to describe the current format. The format name comes from
    ''' the row found and the decimals caption from the column. Columns 0 to 6 show the number
    ''' itself, and columns 7 and 8 show decoded captions. When no label matches, both drop-downs
    ''' show the free-form captions.
    ''' </summary>
    Private Sub ShowCurrentFormat()

        Try
            TableFormulaModule.InitLabels()
            LocateFormatIndex()

            ' With String comparison, Nothing equals an empty string, so this branch covers both
            ' "no match" and an empty index.
            If BiasString = Nothing Then
                NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589730)
                DecimalsDropButton.Text = ResourceDecoder.DecryptString(708590664)
            Else
                If BiasString = 0 Then
                    NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589649)
                ElseIf BiasString = 1 Then
                    NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589662)
                ElseIf BiasString = 2 Then
                    NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589642)
                ElseIf BiasString = 3 Then
                    NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589693)
                End If
                If HighlightText < 7 Then
                    DecimalsDropButton.Text = HighlightText
                ElseIf HighlightText = 7 Then
                    DecimalsDropButton.Text = ResourceDecoder.DecryptString(708590664)
                ElseIf HighlightText = 8 Then
                    DecimalsDropButton.Text = ResourceDecoder.DecryptString(708591512)
                End If

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the numeric format string from the two drop-downs. When the free-form format
    ''' caption is chosen, the decimals controls are hidden and the text box can be typed in.
    ''' Otherwise the box is filled from Labels(row, column) and locked, with the row set by the
    ''' format caption and the column by the decimals caption.
    ''' </summary>
    Private Sub UpdateNumericFormat()

        Try
            TableFormulaModule.InitLabels()

            If NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589730) Then
                DecimalsDropButton.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatTextBox.Enabled = True

            Else
                DecimalsDropButton.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatTextBox.Enabled = False

                ' The decimals caption is converted with CInt to become the column index, so it
                ' must be a number from 0 to 8 here. For example, the first format caption with
                ' decimals "2" reads Labels(0, 2).
                If NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589649) Then
                    NumericFormatTextBox.Text = TableFormulaModule.Labels(0, CInt(DecimalsDropButton.Text))

                ElseIf NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589662) Then
                    NumericFormatTextBox.Text = TableFormulaModule.Labels(1, CInt(DecimalsDropButton.Text))

                ElseIf NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589642) Then
                    NumericFormatTextBox.Text = TableFormulaModule.Labels(2, CInt(DecimalsDropButton.Text))

                ElseIf NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589693) Then
                    NumericFormatTextBox.Text = TableFormulaModule.Labels(3, CInt(DecimalsDropButton.Text))
                End If

            End If

            ' Focus goes back to the formula box with the caret at the end, so typing continues
            ' after a drop-down choice.
            FormulaTextBox.Focus()
            FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try


    End Sub

    ''' <summary>
    ''' Reads an existing expression field back into the form. The field code is split at a decoded
    ''' separator: the part before it becomes the formula and the part after it becomes the numeric
    ''' format.
    ''' </summary>
    Private Sub LoadFieldIntoFormula()

        Dim selectionLength As Integer = Len(myApp.Selection.Text)
        Try
            ' Only a selection holding exactly one field of expression type is loaded; otherwise
            ' the form is left unchanged.
            If myApp.Selection.Fields.Count = 1 Then
                Dim The_Int As Integer = InStr(myApp.Selection.Fields.Item(1).Code.Text, ResourceDecoder.DecryptString(708584047))
                If myApp.Selection.Fields.Item(1).Type = WdFieldType.wdFieldExpression Then
                    If The_Int > 0 Then
                        ' Formula text is field-code characters 1 through The_Int - 2, which drops
                        ' the character just before the separator. For example, with the separator
                        ' at position 15, characters 1 through 13 are kept.
                        FormulaTextBox.Text = Trim(Mid(myApp.Selection.Fields.Item(1).Code.Text, 1, The_Int - 2))
                        ' The format starts 4 characters after the separator begins and runs for
                        ' Len - (The_Int + 5) characters, so the last two characters of the code
                        ' are left out. For example, with a 30-character code and the separator at
                        ' 15, characters 19 through 28 are taken.
                        MenuAction._statusText = Trim(Mid(myApp.Selection.Fields.Item(1).Code.Text, The_Int + 4, Len(myApp.Selection.Fields.Item(1).Code.Text) - (The_Int + 5)))
                        ShowCurrentFormat()
                        ' ShowCurrentFormat has set the drop-down captions from the parsed format;
                        ' the raw format text is then shown as well, and the controls are enabled
                        ' to match the free-form caption check.
                        NumericFormatTextBox.Text = MenuAction._statusText
                        If NumFormatDropButton.Text = ResourceDecoder.DecryptString(708589730) Then
                            DecimalsDropButton.Visible = False
                            DecimalsLabel.Visible = False
                            NumericFormatTextBox.Enabled = True
                        Else
                            DecimalsDropButton.Visible = True
                            DecimalsLabel.Visible = True
                            NumericFormatTextBox.Enabled = False
                        End If
                    Else
                        ' Without a separator the whole trimmed field code is taken as the formula
                        ' and the format controls are left as they are.
                        FormulaTextBox.Text = Trim(myApp.Selection.Fields.Item(1).Code.Text)
                    End If
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Hands focus between the form and Word according to the mouse position, called from
    ''' elsewhere. With the pointer over the form, focus comes back to the formula box at the stored
    ''' caret; when the pointer leaves, Word is activated.
    ''' </summary>
    Friend Sub CheckMouseFocus()
        Dim bFormUnderCursor As Boolean
        Dim mousePoint As System.Drawing.Point = System.Windows.Forms.Control.MousePosition

        ' Form bounds in screen coordinates; Right and Bottom are excluded, so a point on those
        ' edges counts as outside.
        bFormUnderCursor = mousePoint.X >= Me.Left AndAlso _
            mousePoint.Y >= Me.Top AndAlso _
            mousePoint.X < Me.Right AndAlso _
            mousePoint.Y < Me.Bottom

        Try
            If bFormUnderCursor Then
                ' With the cursor over the form, focus returns to the formula box at the
                ' stored caret position. When the cursor leaves, Word is reactivated.
                If Me.WindowActive = False Then
                    Me.Focus()
                    FormulaTextBox.Focus()
                    FormulaTextBox.SelectionStart = StoreFocusPosition
                End If
            Else
                If Me.WindowActive = True Then
                    myApp.Activate()
                End If
            End If

        Catch ex As Exception
            ' On an error the refresh timer is stopped before the message and the form is closed.
            RefreshTimer.Enabled = False
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the selected function at the stored caret in the stored text copy and advances the
    ''' caret by the inserted length. For example, inserting a 4-character item into a copy with the
    ''' caret at 4 leaves the caret at 8.
    ''' </summary>
    Private Sub MyFunctionListBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyFunctionListBox.Click
        Try
            Dim selectedFunction As String = CStr(FunctionListBox.ListBox.SelectedItem)
            RemoveHighlight()
            Dim newText As String
            Dim cellCount As Integer
            Dim insertLength As Integer
            If myApp.Selection.Range.Information(WdInformation.wdWithInTable) = True Then
                cellCount = myApp.Selection.Range.Cells.Count
                ' With several table cells selected, a reference to those cells is captured and
                ' appended after the function text, so both go in at once.
                If cellCount > 1 Then
                    FormulaInserter.CaptureReference()
                    selectedFunction &= FormulaInserter._formulaReference
                    insertLength = Len(selectedFunction)
                    ' The copy is used rather than the live box, because focus has left the box by
                    ' the time the list is clicked.
                    newText = Winsharebox.Insert(StoreFocusPosition, selectedFunction)
                    FormulaTextBox.Text = newText
                    newText = Nothing
                    StoreFocusPosition = insertLength + StoreFocusPosition
                    FormulaTextBox.Focus()
                    ' The caret is first sent to the end and then set to the stored index, so it
                    ' ends just after the inserted text.
                    FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
                    FormulaTextBox.SelectionStart = StoreFocusPosition
                Else
                    insertLength = Len(selectedFunction)
                    newText = Winsharebox.Insert(StoreFocusPosition, selectedFunction)
                    FormulaTextBox.Text = newText
                    newText = Nothing
                    StoreFocusPosition = insertLength + StoreFocusPosition
                    FormulaTextBox.Focus()
                    FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
                    FormulaTextBox.SelectionStart = StoreFocusPosition
                End If
            Else
                insertLength = Len(selectedFunction)
                newText = Winsharebox.Insert(StoreFocusPosition, selectedFunction)
                FormulaTextBox.Text = newText
                newText = Nothing
                StoreFocusPosition = insertLength + StoreFocusPosition
                FormulaTextBox.Focus()
                FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
                FormulaTextBox.SelectionStart = StoreFocusPosition
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Any highlight is removed before FormulaInserter adds the current Word selection as a
    ''' reference in the formula.
    ''' </summary>
    Private Sub AddCellRefButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddCellRefButton.Click
        RemoveHighlight()
        Try
            FormulaInserter.InsertReferenceIntoFormula()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes the formula into the document, then saves the format string, decimals caption and
    ''' format caption to the settings object. It also takes a new copy of the text and caret.
    ''' </summary>
    Private Sub EnterButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnterButton.Click
        Try
            RemoveHighlight()
            InsertFormulaField()
            SettingsAccess.GetSettings().NumericString = NumericFormatTextBox.Text
            SettingsAccess.GetSettings().DecimalSetting = DecimalsDropButton.Text
            SettingsAccess.GetSettings().NumericFormat1 = NumFormatDropButton.Text
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Winsharebox = FormulaTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Resets the formula to its fixed starting text, with the caret and stored copy at the end.
    ''' </summary>
    Private Sub ClearFormulaButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearFormulaButton.Click
        Try
            RemoveHighlight()
            FormulaTextBox.Text = ResourceDecoder.DecryptString(708576879)
            FormulaTextBox.Focus()
            FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Winsharebox = FormulaTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub HelpLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        Try
            ' The help file path is the install path, a decoded separator and the key path, and it
            ' opens at a fixed decoded topic.
            Help.ShowHelp(Me, LicenseModule.InstallPath & ResourceDecoder.DecryptString(708584047) & LicenseModule.KeyPath, HelpNavigator.Topic, ResourceDecoder.DecryptString(708576791))
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Each format item copies its caption to the format drop-down and recomputes the format
    ''' string; the four handlers below work the same way.
    ''' </summary>
    Private Sub FormatItemOne_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormatItemOne.Click
        NumFormatDropButton.Text = FormatItemOne.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub FormatItemTwo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormatItemTwo.Click
        NumFormatDropButton.Text = FormatItemTwo.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub FormatItemThree_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormatItemThree.Click
        NumFormatDropButton.Text = FormatItemThree.Text
        Try
            UpdateNumericFormat()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub FormatItemFour_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormatItemFour.Click
        NumFormatDropButton.Text = FormatItemFour.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub FormatItemFive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormatItemFive.Click
        NumFormatDropButton.Text = FormatItemFive.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Each decimals item copies its caption to the decimals drop-down and recomputes the format
    ''' string; the handlers that follow work the same way.
    ''' </summary>
    Private Sub DecimalItemOne_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalItemOne.Click
        DecimalsDropButton.Text = DecimalItemOne.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalItemTwo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalItemTwo.Click
        DecimalsDropButton.Text = DecimalItemTwo.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalItemThree_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalItemThree.Click
        DecimalsDropButton.Text = DecimalItemThree.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalItemFour_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalItemFour.Click
        DecimalsDropButton.Text = DecimalItemFour.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalItemFive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalItemFive.Click
        DecimalsDropButton.Text = DecimalItemFive.Text
        Try
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalItemSix_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalItemSix.Click
        Try
            DecimalsDropButton.Text = DecimalItemSix.Text
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DecimalItemSeven_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalItemSeven.Click
        Try
            DecimalsDropButton.Text = DecimalItemSeven.Text
            UpdateNumericFormat()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Operator buttons copy the live text and caret, insert a fixed decoded token at the caret,
    ''' and move the caret forward by one position, not by the token's length. The next five
    ''' handlers work the same way with other tokens.
    ''' </summary>
    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Try
            RemoveHighlight()
            Winsharebox = FormulaTextBox.TextBox.Text
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Dim newText As String = Winsharebox.Insert(StoreFocusPosition, ResourceDecoder.DecryptString(708576315))
            FormulaTextBox.Focus()
            FormulaTextBox.Text = newText
            FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
            StoreFocusPosition = StoreFocusPosition + 1
            FormulaTextBox.SelectionStart = StoreFocusPosition
            newText = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try

    End Sub

    Private Sub SubtractButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubtractButton.Click
        Try
            RemoveHighlight()
            Winsharebox = FormulaTextBox.TextBox.Text
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Dim newText As String = Winsharebox.Insert(StoreFocusPosition, ResourceDecoder.DecryptString(708576259))
            FormulaTextBox.Focus()
            FormulaTextBox.Text = newText
            FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
            StoreFocusPosition = StoreFocusPosition + 1
            FormulaTextBox.SelectionStart = StoreFocusPosition
            newText = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub MultiplyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MultiplyButton.Click
        Try
            RemoveHighlight()
            Winsharebox = FormulaTextBox.TextBox.Text
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Dim newText As String = Winsharebox.Insert(StoreFocusPosition, ResourceDecoder.DecryptString(708577425))
            FormulaTextBox.Focus()
            FormulaTextBox.Text = newText
            FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
            StoreFocusPosition = StoreFocusPosition + 1
            FormulaTextBox.SelectionStart = StoreFocusPosition
            newText = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub DivideButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DivideButton.Click
        Try
            RemoveHighlight()
            Winsharebox = FormulaTextBox.TextBox.Text
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Dim newText As String = Winsharebox.Insert(StoreFocusPosition, ResourceDecoder.DecryptString(708576028))
            FormulaTextBox.Focus()
            FormulaTextBox.Text = newText
            FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
            StoreFocusPosition = StoreFocusPosition + 1
            FormulaTextBox.SelectionStart = StoreFocusPosition
            newText = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub OpenParenButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenParenButton.Click
        Try
            RemoveHighlight()
            Winsharebox = FormulaTextBox.TextBox.Text
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Dim newText As String = Winsharebox.Insert(StoreFocusPosition, ResourceDecoder.DecryptString(708577227))
            FormulaTextBox.Focus()
            FormulaTextBox.Text = newText
            FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
            StoreFocusPosition = StoreFocusPosition + 1
            FormulaTextBox.SelectionStart = StoreFocusPosition
            newText = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub ClosedParenButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClosedParenButton.Click
        Try
            RemoveHighlight()
            Winsharebox = FormulaTextBox.TextBox.Text
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Dim newText As String = Winsharebox.Insert(StoreFocusPosition, ResourceDecoder.DecryptString(708576116))
            FormulaTextBox.Focus()
            FormulaTextBox.Text = newText
            FormulaTextBox.SelectionStart = Len(FormulaTextBox.Text) + 1
            StoreFocusPosition = StoreFocusPosition + 1
            FormulaTextBox.SelectionStart = StoreFocusPosition
            newText = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Sends a decoded key sequence to the focused formula box, then takes a new copy of the caret
    ''' and text.
    ''' </summary>
    Private Sub BackspaceButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackspaceButton.Click
        Try
            RemoveHighlight()
            FormulaTextBox.Focus()
            SendKeys.[Send](ResourceDecoder.DecryptString(708577433))
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Winsharebox = FormulaTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves the caret and text when the box loses focus, so a later list or bookmark insert knows
    ''' where the caret was.
    ''' </summary>
    Private Sub FormulaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormulaTextBox.LostFocus
        Try
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Winsharebox = FormulaTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Same capture when the whole form loses focus to Word.
    ''' </summary>
    Private Sub FormulaBuilderForm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Try
            StoreFocusPosition = FormulaTextBox.SelectionStart
            Winsharebox = FormulaTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Switches the side panel to bookmark mode by showing the bookmark create, delete, name and
    ''' highlight controls and the bookmark list. The function list is hidden, and focus returns to
    ''' the formula box at the stored caret.
    ''' </summary>
    Private Sub ShowBookmarkTools()
        Try
            BookmarkFunctionButton.Values.Text = ResourceDecoder.DecryptString(708577410)
            Me.CreateBookmarkButton.Visible = True
            Me.DeleteBookmarkButton.Visible = True
            Me.BookmarkNameTextBox.Visible = True
            Me.HighlightBookmarkButton.Visible = True
            Me.SideHeader.Values.Heading = ResourceDecoder.DecryptString(708577465)
            Me.SideHeader.Values.Description = ResourceDecoder.DecryptString(708577449)
            Me.BookmarkHeader.Visible = True
            FormulaTextBox.Focus()
            FormulaTextBox.SelectionStart = StoreFocusPosition
            Me.FunctionListBox.Visible = False
            BookmarkListBox.Visible = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Reverse of ShowBookmarkTools: hides the bookmark controls and list and shows the function
    ''' list again.
    ''' </summary>
    Private Sub ShowFunctionTools()
        Try
            BookmarkFunctionButton.Values.Text = ResourceDecoder.DecryptString(708576328)
            Me.CreateBookmarkButton.Visible = False
            Me.DeleteBookmarkButton.Visible = False
            Me.BookmarkNameTextBox.Visible = False
            Me.HighlightBookmarkButton.Visible = False
            Me.BookmarkHeader.Visible = False
            Me.SideHeader.Values.Heading = ResourceDecoder.DecryptString(708577352)
            Me.SideHeader.Values.Description = ResourceDecoder.DecryptString(708577400)
            FormulaTextBox.Focus()
            FormulaTextBox.SelectionStart = StoreFocusPosition
            Me.FunctionListBox.Visible = True
            BookmarkListBox.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub BookmarkFunctionButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BookmarkFunctionButton.Click

        Try
            RemoveHighlight()

            ' FirstClick alternates on every click, so successive clicks switch between the
            ' bookmark and function views.
            If FirstClick Then
                ShowBookmarkTools()
                FirstClick = False
            Else
                FirstClick = True
                ShowFunctionTools()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Creates a bookmark from the name box at the current selection. It requires a name and a
    ''' single-cell table selection, and asks before reusing a name that already exists. On success
    ''' the name is added to the list and the name box is cleared.
    ''' </summary>
    Private Sub CreateBookmarkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateBookmarkButton.Click
        Dim BookMarkName As String
        Dim Msgbutton As DialogResult
        Try
            RemoveHighlight()

            ' An empty name box compares equal to Nothing, so an empty name stops here.
            If BookmarkNameTextBox.Text = Nothing Then
                Dim sMsg As String = ResourceDecoder.DecryptString(708577298)
                Dim sTitle As String = ResourceDecoder.DecryptString(708578242)
                MessageBox.Show(sMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' A multi-cell table selection and a selection outside a table both show the same
            ' message and return.
            If myApp.Selection.Information(WdInformation.wdWithInTable) = True Then
                If myApp.Selection.Range.Cells.Count > 1 Then
                    Dim sMsg As String = ResourceDecoder.DecryptString(708578302)
                    Dim sTitle As String = ResourceDecoder.DecryptString(708584957)
                    MessageBox.Show(sMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
            Else
                Dim sMsg As String = ResourceDecoder.DecryptString(708578302)
                Dim sTitle As String = ResourceDecoder.DecryptString(708584957)
                MessageBox.Show(sMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            BookMarkName = BookmarkNameTextBox.Text
            _bookmarkExists = myApp.ActiveDocument.Bookmarks.Exists(BookMarkName)

            ' For an existing name, answering No abandons the request and clears the name box; Yes
            ' goes on and adds a bookmark under the same name.
            If _bookmarkExists = True Then
                Dim sMsg As String = ResourceDecoder.DecryptString(708578175)
                Dim sTitle As String = ResourceDecoder.DecryptString(708585161)

                Msgbutton = MessageBox.Show(sMsg, sTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Msgbutton = DialogResult.No Then
                    _bookmarkExists = False
                    Me.BookmarkNameTextBox.Text = String.Empty
                    Exit Sub
                End If
            End If

            If myApp.Selection.Information(WdInformation.wdWithInTable) = True Then
                Dim objSelected_Cell As Integer = myApp.Selection.Cells.Count
                If objSelected_Cell > 1 Then
                    Dim sMsg As String = ResourceDecoder.DecryptString(708577998)
                    Dim sTitle As String = ResourceDecoder.DecryptString(708584957)

                    MessageBox.Show(sMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    AddCellBookmark(BookMarkName)
                End If
            Else

                myApp.Selection.Range.Select()
                myApp.Selection.Bookmarks.Add(BookMarkName)
            End If

            ' The name is added to the list without checking whether it is already listed.
            Me.BookmarkListBox.Items.Add(BookMarkName)
            _bookmarkExists = False
            Me.BookmarkNameTextBox.Text = String.Empty
            BookMarkName = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Marks cells so the user can see them. Outside a table the selection is shaded turquoise and
    ''' its old color saved. In a table, each cell listed in TableRows and TableColumns is painted
    ''' bright green after its old color is saved in TableColorMap.
    ''' </summary>
    Private Sub HighlightSelectedCells()

        Dim bkmks As System.String = Nothing
        Dim tbl As System.String = Nothing

        Try

            ' Screen updating is off while cells are selected one by one, and each path turns it
            ' back on.
            myApp.ScreenUpdating = False

            If myApp.Selection.Information(WdInformation.wdWithInTable) = False Then
                ShadedRange = myApp.Selection.Range
                HighlightedTableBackColor = ShadedRange.Shading.BackgroundPatternColorIndex
                ShadedRange.Shading.BackgroundPatternColorIndex = WdColorIndex.wdTurquoise
                Highlighted = True
                myApp.ScreenUpdating = True
                Exit Sub
            Else

                If HighlightCount > 0 Then

                    ' Positions are read from the first table in the selection. They must already
                    ' hold HighlightCount entries, as set by StoreCellPositions.
                    ReDim TableColorMap(HighlightCount - 1)

                    Dim Indix2 As Integer = 0
                    ' All original colors are saved before any cell is painted, so a cell listed
                    ' twice still keeps its original color rather than green. With a
                    ' HighlightCount of 0 nothing is painted and Highlighted stays unchanged.
                    While Indix2 <= (HighlightCount - 1)
                        myApp.Selection.Tables.Item(1).Cell(CInt(TableRows(Indix2)), CInt(TableColumns(Indix2))).Select()
                        TableColorMap(Indix2) = CStr(myApp.Selection.Cells.Item(1).Shading.BackgroundPatternColorIndex)
                        Indix2 = Indix2 + 1
                    End While

                    Dim Indix1 As Integer = 0
                    While Indix1 <= (HighlightCount - 1)
                        myApp.Selection.Tables.Item(1).Cell(CInt(TableRows(Indix1)), CInt(TableColumns(Indix1))).Select()
                        myApp.Selection.Cells.Item(1).Shading.BackgroundPatternColorIndex = WdColorIndex.wdBrightGreen
                        Indix1 = Indix1 + 1
                    End While

                    Highlighted = True

                End If


            End If

            myApp.ScreenUpdating = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Copies the row and column index of the first HighlightCount cells into the position arrays
    ''' as strings. Word's Cells collection is 1-based, so array slot i takes item i + 1.
    ''' HighlightCount must be set first and be no larger than the number of cells.
    ''' </summary>
    Private Sub StoreCellPositions(ByVal selectedCells As Word.Cells)
        Dim cellIndex As Integer
        Try
            ' The single-cell case stores item 1 in slot 0, which gives the same result as the
            ' loop with a count of 1.
            If HighlightCount = 1 Then
                ReDim TableRows(0)
                ReDim TableColumns(0)
                TableRows(0) = CStr(selectedCells.Item(1).RowIndex)
                TableColumns(0) = CStr(selectedCells.Item(1).ColumnIndex)
            Else
                ReDim TableRows(HighlightCount - 1)
                ReDim TableColumns(HighlightCount - 1)
                For cellIndex = 0 To HighlightCount - 1
                    TableRows(cellIndex) = CStr(selectedCells.Item(cellIndex + 1).RowIndex)
                    TableColumns(cellIndex) = CStr(selectedCells.Item(cellIndex + 1).ColumnIndex)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the double-clicked bookmark name at the caret. When the name no longer exists in the
    ''' document, the user is told and the list is rebuilt through LoadBookmarkList instead.
    ''' </summary>
    Private Sub MyBookmarkListBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBookmarkListBox.DoubleClick
        Dim selectedBookmark As String = Nothing
        Dim newText As String
        Dim insertLength As Integer = 0
        Try
            RemoveHighlight()
            selectedBookmark = CStr(BookmarkListBox.ListBox.SelectedItem)
            _bookmarkExists = myApp.ActiveDocument.Bookmarks.Exists(selectedBookmark)
            If Not _bookmarkExists Then
                Dim sMsg As String = ResourceDecoder.DecryptString(708578771)
                Dim sTitle As String = ResourceDecoder.DecryptString(708578785)
                MessageBox.Show(sMsg, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                BookmarkListBox.Items.Clear()
                LoadBookmarkList()
                Exit Sub
            End If
            _bookmarkExists = False
            insertLength = Len(selectedBookmark)
            Winsharebox = FormulaTextBox.TextBox.Text
            StoreFocusPosition = FormulaTextBox.SelectionStart
            ' The caret moves past the inserted name. For example, a 4-character name inserted at
            ' caret 4 leaves the caret at 8.
            newText = Winsharebox.Insert(StoreFocusPosition, selectedBookmark)
            FormulaTextBox.Focus()
            FormulaTextBox.Text = newText
            StoreFocusPosition = StoreFocusPosition + insertLength
            FormulaTextBox.SelectionStart = StoreFocusPosition
            newText = Nothing
            insertLength = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Bookmarks the contents of the selected cell. The timer is stopped and Word activated first
    ''' so the selection changes are not interrupted.
    ''' </summary>
    Private Sub AddCellBookmark(ByVal bookmarkName As String)
        Dim cellRange As Word.Range = Nothing
        Dim selectionRange As Word.Range = myApp.Selection.Range
        Dim targetCell As Word.Cell
        Try
            RefreshTimer.Enabled = False
            If Me.WindowActive Then
                myApp.Activate()
            End If
            If selectionRange.Information(WdInformation.wdWithInTable) <> 0 Then
                targetCell = myApp.Selection.Range.Cells.Item(1)
                cellRange = targetCell.Range
                cellRange.Select()
                ' A Word cell's range ends with a 2-character end-of-cell marker. A longer text
                ' has its end moved back one character; a cell holding only the marker has its
                ' selection collapsed to the start, so the bookmark sits at an empty point.
                If myApp.Selection.Text.Length > 2 Then
                    myApp.Selection.MoveEnd(WdUnits.wdCharacter, -1)
                Else
                    myApp.Selection.Collapse(WdCollapseDirection.wdCollapseStart)
                End If
                myApp.Selection.Document.Bookmarks.Add(bookmarkName, myApp.Selection)
            End If
            ' Restarts the refresh timer after the bookmark is added.
            RefreshTimer.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Loads an expression field at the selection into the form. It then reloads the bookmark list
    ''' and puts the caret at the end of the formula.
    ''' </summary>
    Private Sub RefreshButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        If myApp.Selection.Information(WdInformation.wdWithInTable) = True Then
            If myApp.Selection.Cells.Count = 1 Then
                ' In a single table cell the selection's own field is tried first and then the
                ' cell's field. If neither has exactly one field, the formula box resets to its
                ' starting text. A field of another type leaves the box unchanged.
                If myApp.Selection.Fields.Count = 1 Then
                    If myApp.Selection.Fields.Item(1).Type = WdFieldType.wdFieldExpression Then
                        myApp.Selection.Fields.Item(1).Select()
                        LoadFieldIntoFormula()
                    End If
                ElseIf myApp.Selection.Cells.Item(1).Range.Fields.Count = 1 Then
                    If myApp.Selection.Cells.Item(1).Range.Fields.Item(1).Type = WdFieldType.wdFieldExpression Then
                        myApp.Selection.Cells.Item(1).Range.Fields.Item(1).Select()
                        LoadFieldIntoFormula()
                    End If
                Else
                    FormulaTextBox.Text = ResourceDecoder.DecryptString(708576879)
                End If
            Else
                FormulaTextBox.Text = ResourceDecoder.DecryptString(708576879)
            End If
        ElseIf myApp.Selection.Fields.Count = 1 Then
            ' Outside a table only a selection holding exactly one expression field is loaded; a
            ' selection without exactly one field resets the box.
            If myApp.Selection.Fields.Item(1).Type = WdFieldType.wdFieldExpression Then
                myApp.Selection.Fields.Item(1).Select()
                LoadFieldIntoFormula()
            End If
        Else
            FormulaTextBox.Text = ResourceDecoder.DecryptString(708576879)
        End If
        ' The list is cleared before LoadBookmarkList runs so entries are not duplicated.
        BookmarkListBox.Items.Clear()
        LoadBookmarkList()
        ' The stored caret is set to the text length, so the next list or operator insert appends
        ' at the end.
        StoreFocusPosition = Len(FormulaTextBox.Text)
        FormulaTextBox.SelectionStart = StoreFocusPosition + 1
    End Sub

    Private Sub ContentPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


#End Region


End Class
