Imports Microsoft.Office.Tools.Word
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.Office.Interop.Word
Imports Word = Microsoft.Office.Interop.Word
Imports System.Reflection
Imports Microsoft.Office.Core
Imports ComponentFactory.Krypton.Toolkit
Imports System.Windows.Forms.VisualStyles.ListViewItemStates
Imports System.Windows.Forms

Public Class FormulaBuilderForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private myControl As System.Windows.Forms.Control
    Private myObject As Object
    ''' <summary>
    ''' Word application object taken from the add-in's globals when the form is created; every
    ''' document read and change in this form goes through it.
    ''' </summary>
    Private fbApp As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Assigning a WithEvents field detaches its handlers from the old object and attaches them to
    ''' the new one, which is what makes the reassignment in Load carry the Click and DoubleClick
    ''' handlers over.
    ''' </summary>
    Friend WithEvents myFunctionListBox As New System.Windows.Forms.ListBox
    Friend WithEvents myBookmarkListBox As New System.Windows.Forms.ListBox
    ''' <summary>
    ''' True while the function list is shown; BookmarkFunctionButton_Click flips it together with
    ''' the view.
    ''' </summary>
    Private bookmarkToggle As Boolean = True
    ''' <summary>
    ''' Scratch result of Bookmarks.Exists for the create and double-click handlers, put back to
    ''' False once each has used it.
    ''' </summary>
    Friend myBookmarkExists As Boolean = False
    ''' <summary>
    ''' Row and column of the myNumFormatArray entry matching the current field's picture, kept as
    ''' text: an Integer stored here becomes "0" to "8", or stays Nothing when no entry matched.
    ''' </summary>
    Private fbSavedPosition As String
    Private fbSavedMyNumString As String
    ''' <summary>
    ''' Caret index in the Formula Window, stored whenever focus leaves it or an edit finishes; list
    ''' and bookmark insertions splice text in at this index.
    ''' </summary>
    Private fRTSavedPosition As Integer
    ''' <summary>
    ''' Formula text stored together with fRTSavedPosition, so an insertion made while focus is
    ''' elsewhere works on the text as it was when the caret was recorded.
    ''' </summary>
    Private myNewString As String
    Friend myBookmarkName As String = Nothing
    Private r1 As Word.Range
    ''' <summary>
    ''' Range shaded turquoise by ShadeSelectedCell outside a table, with its previous colour index
    ''' in mySavedBGColor; GetFocusBAC restores it and sets it to Nothing.
    ''' </summary>
    Private r2 As Word.Range
    Private mySavedBGColor As Integer = 0
    ''' <summary>
    ''' True while ShadeSelectedCell has changed colours that GetFocusBAC has not yet put back.
    ''' </summary>
    Private mySavedBGRangeExists As Boolean = False
    ''' <summary>
    ''' Range of the table whose cells were shaded green; GetFocusBAC finds the cells again through
    ''' it.
    ''' </summary>
    Private mySavedMultiCellChangeBackRange As Word.Range = Nothing
    ''' <summary>
    ''' Parallel arrays indexed 0 to cell - 1: row and column of each stored cell, filled by
    ''' StoreAllCellAddresses, and the colour index each cell had before ShadeSelectedCell painted
    ''' it.
    ''' </summary>
    Private mycurRowIndex As String()
    Private mycurColIndex As String()
    Private mycurNumCells As String()
    ''' <summary>
    ''' Number of entries the three arrays above hold; it bounds the loops over them in
    ''' StoreAllCellAddresses, ShadeSelectedCell and GetFocusBAC.
    ''' </summary>
    Private cell As Integer

    ''' <summary>
    ''' DeleteBookmarkButton_Click has no Handles clause, so the constructor wires it once
    ''' InitializeComponent has created the button.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler DeleteBookmarkButton.Click, AddressOf DeleteBookmarkButton_Click
    End Sub

    Private Sub FormulaBuilderForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Makes the form and its inner text box reachable through myFormLibrary and
            ' MenuAction; FormClosed clears the same four entries.
            myFormLibrary.myFormulaBuilderForm = Me
            myFormLibrary.myFBFormulaWindow = FormulaWindowTextBox.TextBox
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me
            Me.Icon = My.Resources.BSLogo
            ' Word's formula functions. A click inserts the bare name (see myFunctionListBox_Click).
            For Each myFunction As String In New String() {"ABS", "AND", "AVERAGE", "COUNT", "DEFINED", "FALSE", "IF", "INT", "MAX", "MIN", "MOD", "NOT", "OR", "PRODUCT", "ROUND", "SIGN", "SUM", "TRUE"}
                FunctionListBox.Items.Add(myFunction)
            Next
            ' The Handles clauses of the two list handlers are on these fields, so the Krypton
            ' lists' own ListBoxes are put behind them.
            myFunctionListBox = FunctionListBox.ListBox
            myBookmarkListBox = BookmarkListBox.ListBox
            ' When FB_Q1 is set, the format last used (saved by EnterButton_Click) is loaded;
            ' otherwise the _FB settings are used.
            If My.Settings.FB_Q1 Then
                DecimalsComboBox.Text = My.Settings.DecimalSetting
                NumFormatComboBox1.Text = My.Settings.NumericFormat1
                NumericFormatString.Text = My.Settings.NumericString
            Else
                DecimalsComboBox.Text = My.Settings.DecimalSetting_FB
                NumFormatComboBox1.Text = My.Settings.NumericFormat_FB
                NumericFormatString.Text = My.Settings.NumericString_FB
            End If
            ' With Custom the picture is typed by hand, so the decimals control is hidden and the
            ' picture box enabled; for any other format the picture is derived from the combos and
            ' the box is read-only. The same switch appears in NumFormatComboBox1_TextChanged and
            ' CursorLocationFormulaWindow.
            If NumFormatComboBox1.Text = "Custom" Then
                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatString.Enabled = True
            Else
                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatString.Enabled = False
            End If
            ' Formulas start from "=": EnterFormulaInSelectedCell looks for it when wrapping a
            ' percent formula and strips the first character when building a field.
            FormulaWindowTextBox.Text = "="
            ' The form opens on the function list (bookmarkToggle starts True).
            ShowBookmarks()
            RefreshBookmarks()
            ' StartTimer1 takes no parameters; relaxed delegate conversion accepts it.
            AddHandler Timer1.Tick, AddressOf StartTimer1
            ' Word raises WindowBeforeDoubleClick for double-clicks in the document; FormClosed
            ' removes the same delegate so Word stops calling into a closed form.
            AddHandler fbApp.WindowBeforeDoubleClick, AddressOf DOUBLECLICK_TO_ADD_BOOKMARK_TO_FWindow
            ' The F1 help provider and HelpLabel_Click open the same topic of the help file in the
            ' program directory.
            HelpProvider1.HelpNamespace = sProgramDir & "\" & myHelpFile
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            HelpProvider1.SetHelpKeyword(Me, "formulabuilder.html")
            KryptonManager.GlobalPaletteMode = My.Settings.FormAppearance
        Catch ex As Exception
            ' The Catch blocks throughout the form show the message and turn Word's screen
            ' updating back on, since ShadeSelectedCell turns it off while it works.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub FormulaBuilderForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The timer is stopped first so a tick cannot refocus or activate windows while the
            ' form is being torn down.
            Timer1.Enabled = False
            RemoveHandler fbApp.WindowBeforeDoubleClick, AddressOf DOUBLECLICK_TO_ADD_BOOKMARK_TO_FWindow
            ' Any shading still on from ShadeSelectedCell is put back before the form goes.
            GetFocusBAC()
            MenuAction.FRTFormOpened = False
            myFormLibrary.FRTActiveForm = Nothing
            myFormLibrary.myFormulaBuilderForm = Nothing
            myFormLibrary.myFBFormulaWindow = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs before Word handles a double-click in the document. Cancel is left False, so Word still
    ''' acts on the double-click; the handler only adds a cell reference when the FB_Q1 setting is
    ''' on and the selection is inside a table.
    ''' </summary>
    Private Sub DOUBLECLICK_TO_ADD_BOOKMARK_TO_FWindow(ByVal Sel As Selection, ByRef Cancel As Boolean)
        Try
            If My.Settings.FB_Q1 = False Then
                Exit Sub
            End If
            If fbApp.Selection.Information(WdInformation.wdWithInTable) = False Then
                Exit Sub
            End If
            ' FRT_Cell_DoubleClick is raised before addToFormulaWindow and put back to False by
            ' EnterFormulaInSelectedCell.
            FRT_Cell_DoubleClick = True
            addToFormulaWindow()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Shows a Yes/No question about a non-empty cell.
    ''' </summary>
    Private Sub myCellContentsWarning()
        Try
            Dim msg As String
            msg = "The cell selected is not empty." & Chr(13) & "Do you want to continue?"
            Dim response As DialogResult
            Dim title As String
            title = "Cell Contents Not Empty"
            response = MessageBox.Show(msg, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If response = DialogResult.No Then
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Writes the Formula Window into the document. The last character is checked, a percent
    ''' picture gets the formula scaled by 100, and then one of three paths runs: an empty single
    ''' table cell takes the formula directly, a filled one asks through InsertWarning whether to
    ''' replace or append, and outside a table an expression field with a \# picture is added.
    ''' Selections across several cells are refused.
    ''' </summary>
    Private Sub EnterFormulaInSelectedCell()
        Try
            ' The selection range is captured first; it is selected again and read back as myRNS2
            ' before the table checks.
            Dim myRNS As Range = fbApp.Selection.Range
            ' This local shadows the control of the same name, which is why the control is reached
            ' as Me.NumericFormatString.
            Dim NumericFormatString As Object
            NumericFormatString = Me.NumericFormatString.Text
            Dim fbCurrentString As Object
            fbCurrentString = FormulaWindowTextBox.Text
            ' An empty Formula Window makes Chars(-1) throw, which ends up in the Catch.
            Dim fLen As Integer = Len(fbCurrentString)
            Dim strChar As Char = fbCurrentString.Chars(fLen - 1)
            Dim myAsc As Integer = Asc(strChar)

            ' Character codes refused at the end of a formula: ( * + , - / and : ; < = > ? @. For
            ' example "=A1+" ends in 43 and is refused, "=SUM(A1:A3)" ends in ) which is 41 and
            ' passes, and a bare "=" (61) is refused.
            Select Case myAsc
                Case 40, 42 To 45, 47, 58 To 64
                    Dim msgA As String = "Your formula ends with an invalid character." & Chr(13) & "Please correct before entering the formula"
                    Dim title As String = "Invalid Character"
                    MessageBox.Show(msgA, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
            End Select
            Dim myLoc As Integer
            ' When the picture contains %, the formula is multiplied by 100 unless "*100" is
            ' already in it. Trace for "=A1/B1": "=" is at 1, Mid(s, 2, 6) gives "A1/B1", and the
            ' result is "=(A1/B1)*100".
            If InStr(NumericFormatString, "%") Then
                myLoc = InStr(fbCurrentString, "*100")
                ' myLoc is an Integer, so comparing it with Nothing compares with 0, which InStr
                ' returns when "*100" is absent.
                If myLoc = Nothing Then
                    myLoc = InStr(fbCurrentString, "=")
                    fbCurrentString = Mid(fbCurrentString, myLoc, 1) & "(" & Mid(fbCurrentString, myLoc + 1, Len(fbCurrentString) - (myLoc - 1)) & ")*100"
                End If
            End If
            myRNS.Select()
            Dim myRNS2 As Range = fbApp.Selection.Range
            If myRNS.Information(WdInformation.wdWithInTable) = True Then
                ' A formula goes into one cell only, so a selection across cells stops here with a
                ' message.
                If myRNS2.Cells.Count > 1 Then
                    Dim msg As String = "The selection includes multiple cells." & Chr(13) & "Please select a single cell to insert" & Chr(13) & "the formula result"
                    Dim title As String = "Invalid Selection"
                    MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    Dim fwarning As New InsertWarning
                    ' An empty Word cell's range text is just the end-of-cell marker, Chr(13) &
                    ' Chr(7); anything more means the cell has content and the user is asked
                    ' first.
                    If myRNS2.Cells(1).Range.Text <> Chr(13) & Chr(&H7) Then
                        fwarning.ShowDialog()
                        ' Yes replaces the content: the whole cell is selected,
                        ' CheckIfBookMarkExists runs while the old content is still there, and the
                        ' content is deleted before the formula goes in.
                        If fwarning.DialogResult = System.Windows.Forms.DialogResult.Yes Then
                            fbApp.Selection.Cells(1).Select()
                            CheckIfBookMarkExists()
                            fbApp.Selection.Delete()
                            fbApp.Selection.InsertFormula(fbCurrentString, NumericFormatString)
                        ElseIf fwarning.DialogResult = System.Windows.Forms.DialogResult.No Then
                            fbApp.Selection.Range.Select()
                            Dim myR As Word.Range = fbApp.Selection.Range
                            CheckIfBookMarkExists()
                            myR.Select()
                            fbApp.Selection.InsertAfter(" ")
                            fbApp.Selection.MoveRight(WdUnits.wdCharacter, 1)
                            fbApp.Selection.InsertFormula(fbCurrentString, NumericFormatString)
                        Else
                            Exit Sub
                        End If
                    Else
                        fbApp.Selection.InsertFormula(fbCurrentString, NumericFormatString)
                        FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
                    End If
                    fwarning = Nothing
                End If
            Else
                ' Outside a table the formula becomes the code of an expression field: the leading
                ' "=" is dropped and a \# switch with the quoted picture is added, so "=A+B" with
                ' the picture 0.00 gives A+B \# "0.00". CursorLocationFormulaWindow splits such a
                ' code back at the backslash.
                CheckIfBookMarkExists()
                fbCurrentString = Microsoft.VisualBasic.Right(fbCurrentString, Len(fbCurrentString) - 1)
                fbCurrentString = fbCurrentString & " \# """ & NumericFormatString & """"
                fbApp.ActiveDocument.Fields.Add(fbApp.Selection.Range, WdFieldType.wdFieldExpression, fbCurrentString, True)
            End If
            FRT_Cell_DoubleClick = False
            ' When myBMExists is True here, PreserveBookMark runs once and the flag and name are
            ' reset so the next entry starts clear.
            If myBMExists = True Then
                PreserveBookMark()
                myBMExists = False
                myBMName = Nothing
            End If
            ' Ends with the selection taken before the insertion selected again.
            myRNS2.Select()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Searches rows 0 to 3 and columns 0 to 8 of myNumFormatArray for the picture in
    ''' MenuAction.ResidentNumFormat and keeps the row and column of the last match. Both results
    ''' are cleared first, so Nothing afterwards means no entry matched.
    ''' </summary>
    Private Sub CurrentCellNumericFormats()
        fbSavedPosition = Nothing
        fbSavedMyNumString = Nothing
        Try
            Dim myIIString As String
            For a As Integer = 0 To 3
                For b As Integer = 0 To 8
                    myIIString = myNumFormatArray(a, b)
                    If MenuAction.ResidentNumFormat = myIIString Then
                        ' Stored as text, so row 0 becomes "0", which does not equal Nothing in
                        ' the string comparison of CurrentCellNumericFormatUpdate; a match in row
                        ' 0 still counts as found.
                        fbSavedPosition = a
                        fbSavedMyNumString = b
                    End If
                Next
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets the format and decimals combos from the table position of the current field's picture.
    ''' myNumDecArray is called before the lookup, as NumFormatComboBox1_TextChanged also does
    ''' before it reads myNumFormatArray.
    ''' </summary>
    Private Sub CurrentCellNumericFormatUpdate()
        Try
            myNumDecArray()
            CurrentCellNumericFormats()
            ' No matching entry: the picture is treated as Custom.
            If fbSavedPosition = Nothing Then
                NumFormatComboBox1.Text = "Custom"
                DecimalsComboBox.Text = "0"
                Exit Sub
            End If
            ' Rows map to format names in the same order NumFormatComboBox1_TextChanged uses to
            ' pick a row, so a name set here leads back to the same row.
            Select Case CDbl(fbSavedPosition)
                Case 0
                    NumFormatComboBox1.Text = "Standard"
                Case 1
                    NumFormatComboBox1.Text = "Fixed"
                Case 2
                    NumFormatComboBox1.Text = "Currency $"
                Case 3
                    NumFormatComboBox1.Text = "Percent"
            End Select
            ' Columns 0 to 6 are shown as that many decimals, column 7 as 0 and column 8 as 2. A
            ' match at row 1, column 3 shows Fixed with 3 decimals, and using those combos again
            ' reads column 3; a match in column 7 or 8 maps back to column 0 or 2.
            Select Case CDbl(fbSavedMyNumString)
                Case Is < 7
                    DecimalsComboBox.Text = fbSavedMyNumString
                Case 7
                    DecimalsComboBox.Text = "0"
                Case 8
                    DecimalsComboBox.Text = "2"
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the picture from the two combos. It has no Handles clause and no parameters; the
    ''' context-menu handlers call it after changing a combo. The decimals text is used directly as
    ''' the column index, so Percent with "2" reads myNumFormatArray(3, 2), and a non-numeric
    ''' decimals text makes the lookup throw into the Catch. A format name other than the four
    ''' tested leaves the picture unchanged.
    ''' </summary>
    Private Sub NumFormatComboBox1_TextChanged()
        Try
            myNumDecArray()
            If NumFormatComboBox1.Text = "Custom" Then
                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatString.Enabled = True
            Else
                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatString.Enabled = False
                If NumFormatComboBox1.Text = "Standard" Then
                    NumericFormatString.Text = myNumFormatArray(0, DecimalsComboBox.Text)
                ElseIf NumFormatComboBox1.Text = "Fixed" Then
                    NumericFormatString.Text = myNumFormatArray(1, DecimalsComboBox.Text)
                ElseIf NumFormatComboBox1.Text = "Currency $" Then
                    NumericFormatString.Text = myNumFormatArray(2, DecimalsComboBox.Text)
                ElseIf NumFormatComboBox1.Text = "Percent" Then
                    NumericFormatString.Text = myNumFormatArray(3, DecimalsComboBox.Text)
                End If
            End If
            ' Focus goes back to the Formula Window with the caret at the end; a SelectionStart
            ' past the end of the text is placed at the end.
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Reads the single field in the selection back into the form. An expression field with a
    ''' switch is split at the first backslash: the formula is the text up to two characters before
    ''' it, and the picture starts four characters after it, past \# and the opening quote, and
    ''' stops two short of the end. For the 14-character code =A1 \# "0.00" followed by a space, the
    ''' backslash is at 5, the formula is =A1 and the picture 0.00.
    ''' </summary>
    Private Sub CursorLocationFormulaWindow()
        Dim myFunLen As Integer = Len(fbApp.Selection.Text)
        Try
            If fbApp.Selection.Fields.Count = 1 Then
                Dim myPosition As Integer = InStr(fbApp.Selection.Fields(1).Code.Text, "\")
                If fbApp.Selection.Fields(1).Type = WdFieldType.wdFieldExpression Then
                    If myPosition > 0 Then
                        FormulaWindowTextBox.Text = Trim(Mid(fbApp.Selection.Fields(1).Code.Text, 1, myPosition - 2))
                        ' ResidentNumFormat has to be set before CurrentCellNumericFormatUpdate,
                        ' whose lookup compares against it.
                        MenuAction.ResidentNumFormat = Trim(Mid(fbApp.Selection.Fields(1).Code.Text, myPosition + 4, Len(fbApp.Selection.Fields(1).Code.Text) - (myPosition + 5)))
                        CurrentCellNumericFormatUpdate()
                        ' The field's own picture is shown afterwards, so the box holds it exactly
                        ' even when the lookup fell back to Custom.
                        NumericFormatString.Text = MenuAction.ResidentNumFormat
                        If NumFormatComboBox1.Text = "Custom" Then
                            DecimalsComboBox.Visible = False
                            DecimalsLabel.Visible = False
                            NumericFormatString.Enabled = True
                        Else
                            DecimalsComboBox.Visible = True
                            DecimalsLabel.Visible = True
                            NumericFormatString.Enabled = False
                        End If
                    Else
                        ' An expression field without a switch shows its whole code; other field
                        ' types and selections with more than one field leave the form unchanged.
                        FormulaWindowTextBox.Text = Trim(fbApp.Selection.Fields(1).Code.Text)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Timer tick handler. The pointer, in screen coordinates, counts as inside when it lies within
    ''' the form's bounds, left and top inclusive, right and bottom exclusive. Entering an inactive
    ''' form focuses it and puts the caret back at fRTSavedPosition; leaving an active form
    ''' activates Word. The WindowActive checks mean nothing happens while the state already
    ''' matches.
    ''' </summary>
    Friend Sub StartTimer1()
        Dim InForm As Boolean
        Dim myMousePosition As Point = MousePosition
        If myMousePosition.X >= Me.Left AndAlso myMousePosition.Y >= Me.Top AndAlso myMousePosition.X < Me.Right AndAlso myMousePosition.Y < Me.Bottom Then
            InForm = True
        Else
            InForm = False
        End If
        Try

            If InForm = True Then
                If Me.WindowActive = False Then
                    Me.Focus()
                    FormulaWindowTextBox.Focus()
                    FormulaWindowTextBox.SelectionStart = fRTSavedPosition
                End If
            Else
                If Me.WindowActive = True Then
                    fbApp.Activate()
                End If
            End If

        Catch ex As Exception
            ' A failing tick stops the timer and closes the form, so the error is not reported
            ' again on every tick.
            Timer1.Enabled = False
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the clicked function name into myNewString at fRTSavedPosition, the text and caret
    ''' stored by FormulaWindowTextBox_LostFocus when the click took focus away. When the Word
    ''' selection spans several table cells, myCellAddress, set through CellAddress, is appended
    ''' after the name. Example: stored "=" with caret 1 and SUM gives "=SUM" and a new caret of 4.
    ''' </summary>
    Private Sub myFunctionListBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles myFunctionListBox.Click
        Try
            Dim StringToInsert As String = FunctionListBox.ListBox.SelectedItem
            GetFocusBAC()
            If fbApp.Selection.Range.Information(WdInformation.wdWithInTable) = True Then
                Dim myNumCells As Integer = fbApp.Selection.Range.Cells.Count
                If myNumCells > 1 Then
                    CellAddress()
                    StringToInsert = StringToInsert & myCellAddress
                    Dim myLen As Integer = Len(StringToInsert)
                    Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, StringToInsert)
                    FormulaWindowTextBox.Text = MyFBString
                    MyFBString = Nothing
                    fRTSavedPosition = myLen + fRTSavedPosition
                    FormulaWindowTextBox.Focus()
                    ' The caret is sent to the end and then to the saved position; the last
                    ' assignment wins, leaving it just after the inserted text.
                    FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
                    FormulaWindowTextBox.SelectionStart = fRTSavedPosition
                Else 'SINGLE CELL
                    Dim myLen As Integer = Len(StringToInsert)
                    Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, StringToInsert)
                    FormulaWindowTextBox.Text = MyFBString
                    MyFBString = Nothing
                    fRTSavedPosition = myLen + fRTSavedPosition
                    FormulaWindowTextBox.Focus()
                    FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
                    FormulaWindowTextBox.SelectionStart = fRTSavedPosition
                End If
            Else ' SELECTED OUTSIDE OF TABLE
                Dim myLen As Integer = Len(StringToInsert)
                Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, StringToInsert)
                FormulaWindowTextBox.Text = MyFBString
                MyFBString = Nothing
                fRTSavedPosition = myLen + fRTSavedPosition
                FormulaWindowTextBox.Focus()
                FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
                FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Restores shading before addToFormulaWindow adds the cell reference; GetFocusBAC sits outside
    ''' the Try because it catches its own errors.
    ''' </summary>
    Private Sub AddCellRefButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddCellRefButton.Click
        GetFocusBAC()
        Try
            addToFormulaWindow()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Enters the formula, then stores the format choices in the settings that Load reads when
    ''' FB_Q1 is on. EnterFormulaInSelectedCell handles its own errors and early exits, so the
    ''' settings are stored even when nothing was inserted.
    ''' </summary>
    Private Sub EnterButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnterButton.Click

        Try
            GetFocusBAC()
            EnterFormulaInSelectedCell()
            My.Settings.NumericString = NumericFormatString.Text
            My.Settings.DecimalSetting = DecimalsComboBox.Text
            My.Settings.NumericFormat1 = NumFormatComboBox1.Text
            ' The caret and text are stored again so later list insertions start from the current
            ' formula.
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            myNewString = FormulaWindowTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Resets the formula to "=" with the caret after it; the stored position becomes 1.
    ''' </summary>
    Private Sub ClearFormulaButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearFormulaButton.Click

        Try
            GetFocusBAC()
            FormulaWindowTextBox.Text = "="
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            myNewString = FormulaWindowTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try

    End Sub

    Private Sub HelpLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        Try

            ' Opens the formulabuilder.html topic of the help file, as F1 does through
            ' HelpProvider1.
            Help.ShowHelp(Me, sProgramDir & "\" & myHelpFile, HelpNavigator.Topic, "formulabuilder.html")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Context items 1 to 5 put their caption into the format combo and items 6 to 12 into the
    ''' decimals combo; each then recomputes the picture through NumFormatComboBox1_TextChanged. A
    ''' format caption only changes the picture when it matches one of the names that method tests.
    ''' </summary>
    Private Sub KryptonContextMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem1.Click
        NumFormatComboBox1.Text = KryptonContextMenuItem1.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem2.Click
        NumFormatComboBox1.Text = KryptonContextMenuItem2.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem3.Click
        NumFormatComboBox1.Text = KryptonContextMenuItem3.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem4.Click
        NumFormatComboBox1.Text = KryptonContextMenuItem4.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem5.Click
        NumFormatComboBox1.Text = KryptonContextMenuItem5.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' From here on the caption is a decimals count, used as the column of myNumFormatArray.
    ''' </summary>
    Private Sub KryptonContextMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem6.Click
        DecimalsComboBox.Text = KryptonContextMenuItem6.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem7.Click
        DecimalsComboBox.Text = KryptonContextMenuItem7.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem8.Click
        DecimalsComboBox.Text = KryptonContextMenuItem8.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem9.Click
        DecimalsComboBox.Text = KryptonContextMenuItem9.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem10.Click
        DecimalsComboBox.Text = KryptonContextMenuItem10.Text
        Try
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem11.Click
        ' Items 11 and 12 set the combo inside the Try, so an error from that assignment is
        ' reported too.
        Try

            DecimalsComboBox.Text = KryptonContextMenuItem11.Text
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem12.Click
        Try

            DecimalsComboBox.Text = KryptonContextMenuItem12.Text
            NumFormatComboBox1_TextChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Operator buttons share one pattern: the live text and caret are stored, the character is
    ''' inserted at the caret, and the caret moves one place past it. For "=A1" with the caret at 3,
    ''' + gives "=A1+" and caret 4. Insert uses only SelectionStart, so highlighted text is kept and
    ''' the character goes in front of it.
    ''' </summary>
    Private Sub addButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles addButton.Click
        Try
            GetFocusBAC()
            myNewString = FormulaWindowTextBox.TextBox.Text
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, "+")
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.Text = MyFBString
            FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
            fRTSavedPosition = fRTSavedPosition + 1
            FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            MyFBString = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' For "=A1B1" with the caret at 3, the result is "=A1-B1" with the caret at 4, between the
    ''' sign and B1.
    ''' </summary>
    Private Sub subtractButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles subtractButton.Click
        Try
            GetFocusBAC()
            myNewString = FormulaWindowTextBox.TextBox.Text
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, "-")
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.Text = MyFBString
            FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
            fRTSavedPosition = fRTSavedPosition + 1
            FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            MyFBString = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub multiplyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles multiplyButton.Click
        Try
            GetFocusBAC()
            myNewString = FormulaWindowTextBox.TextBox.Text
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, "*")
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.Text = MyFBString
            FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
            fRTSavedPosition = fRTSavedPosition + 1
            FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            MyFBString = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub divideButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles divideButton.Click
        Try
            GetFocusBAC()
            myNewString = FormulaWindowTextBox.TextBox.Text
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, "/")
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.Text = MyFBString
            FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
            fRTSavedPosition = fRTSavedPosition + 1
            FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            MyFBString = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' With the caret at the end of "=SUM", this gives "=SUM(" and caret 5, ready for an argument.
    ''' </summary>
    Private Sub openButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles openButton.Click
        Try
            GetFocusBAC()
            myNewString = FormulaWindowTextBox.TextBox.Text
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, "(")
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.Text = MyFBString
            FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
            fRTSavedPosition = fRTSavedPosition + 1
            FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            MyFBString = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub closedButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles closedButton.Click
        Try
            GetFocusBAC()
            myNewString = FormulaWindowTextBox.TextBox.Text
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            Dim MyFBString As String = myNewString.Insert(fRTSavedPosition, ")")
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.Text = MyFBString
            FormulaWindowTextBox.SelectionStart = Len(FormulaWindowTextBox.Text) + 1
            fRTSavedPosition = fRTSavedPosition + 1
            FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            MyFBString = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the character before the caret by sending a Backspace to the focused Formula Window.
    ''' SendKeys.Send queues the key and returns without waiting, so the caret and text stored next
    ''' are read before the deletion is processed; the next LostFocus stores them again.
    ''' </summary>
    Private Sub BackSpaceButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackSpaceButton.Click
        Try
            GetFocusBAC()
            FormulaWindowTextBox.Focus()
            SendKeys.Send("{BS}")
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            myNewString = FormulaWindowTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Each time focus leaves the Formula Window its caret and text are stored; the function-list
    ''' insertion depends on these values.
    ''' </summary>
    Private Sub FormulaWindowTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormulaWindowTextBox.LostFocus
        Try
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            myNewString = FormulaWindowTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The same values are stored when the form itself loses focus.
    ''' </summary>
    Private Sub FormulaBuilderForm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Try
            fRTSavedPosition = FormulaWindowTextBox.SelectionStart
            myNewString = FormulaWindowTextBox.TextBox.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Shows the bookmark panel: list, name box and bookmark buttons. The toggle button's caption
    ''' names the view a further click brings back.
    ''' </summary>
    Private Sub ShowFunctions()
        Try
            BookmarkFunctionButton.Values.Text = "Show Functions"
            CreateBookmarkButton.Visible = True
            DeleteBookmarkButton.Visible = True
            BookmarkNameTextBox.Visible = True
            HighlightBookmarkButton.Visible = True
            KryptonHeader2.Values.Heading = "Bookmarks"
            KryptonHeader2.Values.Description = "Double-Click Bookmark Name"
            BookMarkHeader.Visible = True
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            FunctionListBox.Visible = False
            BookmarkListBox.Visible = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try


    End Sub

    ''' <summary>
    ''' Shows the function list and hides the bookmark tools; the caption then offers the bookmarks.
    ''' </summary>
    Private Sub ShowBookmarks()
        Try
            BookmarkFunctionButton.Values.Text = "Show Bookmarks"
            CreateBookmarkButton.Visible = False
            DeleteBookmarkButton.Visible = False
            BookmarkNameTextBox.Visible = False
            HighlightBookmarkButton.Visible = False
            BookMarkHeader.Visible = False
            KryptonHeader2.Values.Heading = "Functions"
            KryptonHeader2.Values.Description = "Click Function Name"
            FormulaWindowTextBox.Focus()
            FormulaWindowTextBox.SelectionStart = fRTSavedPosition
            FunctionListBox.Visible = True
            BookmarkListBox.Visible = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub BookmarkFunctionButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BookmarkFunctionButton.Click
        Try
            GetFocusBAC()
            ' bookmarkToggle is True while functions are shown, so the first click moves to
            ' bookmarks.
            If bookmarkToggle = True Then
                ShowFunctions()
                bookmarkToggle = False
            Else
                bookmarkToggle = True
                ShowBookmarks()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Creates a bookmark under the typed name for the content of one table cell. Empty names,
    ''' selections outside a table and selections spanning cells are refused with a message; an
    ''' existing name needs a Yes before it is used again.
    ''' </summary>
    Private Sub CreateBookmarkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateBookmarkButton.Click
        Dim myResponse As DialogResult
        Dim myRangeToBookmark As String

        Try
            GetFocusBAC()
            ' A String equals Nothing when it is empty, so this also catches an empty box.
            If BookmarkNameTextBox.Text = Nothing Then
                Dim msgA As String = "Please type a name for your bookmark" & Chr(13) & _
                "in the box at the bottom of the form"
                Dim titleA As String = "Bookmark Name Missing"
                MessageBox.Show(msgA, titleA, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If fbApp.Selection.Information(WdInformation.wdWithInTable) = True Then
                If fbApp.Selection.Range.Cells.Count > 1 Then
                    Dim msg As String = "You can only use this function to" & Chr(13) & "bookmark the contents of single" & Chr(13) & "table cell. Use Word's menu to" & Chr(13) & "add all other Bookmarks"
                    Dim title As String = "Invalid Selection"
                    MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Sub
                End If
            Else
                Dim msg As String = "You can only use this function to" & Chr(13) & "bookmark the contents of single" & Chr(13) & "table cell. Use Word's menu to" & Chr(13) & "add all other Bookmarks"
                Dim title As String = "Invalid Selection"
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            myRangeToBookmark = BookmarkNameTextBox.Text
            myBookmarkExists = fbApp.ActiveDocument.Bookmarks.Exists(myRangeToBookmark)
            If myBookmarkExists = True Then
                Dim myString As String = "That Bookmark name already exists.  If you" & Chr(13) & _
                    "continue the name will be reassigned. Do you " & Chr(13) & "want to continue?"
                Dim myTitleA As String = "Warning"
                myResponse = MessageBox.Show(myString, myTitleA, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' Declining clears the flag and the name box, and nothing is created.
                If myResponse = DialogResult.No Then
                    myBookmarkExists = False
                    BookmarkNameTextBox.Text = ""
                    Exit Sub
                End If
            End If

            If fbApp.Selection.Information(WdInformation.wdWithInTable) = True Then
                Dim myNumCells As Integer = fbApp.Selection.Cells.Count
                If myNumCells > 1 Then
                    Dim msg As String = "Bookmarks used in formulas must be for the contents within" & Chr(13) & "the cell and NOT the cell itself.  Your selection contains" & Chr(13) & "multiple cells and is therefore invalid for formula purposes." & Chr(13) & _
                    "Please try again selecting one cell only"
                    Dim title As String = "Invalid Selection"
                    MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    PreserveFRTSelection(myRangeToBookmark) 'THIS WILL HANDLE THE BOOKMAKING (IF ENTIRE CELL IS SELECTED MAKE SURE THAT THE HIDDEN PARAGRAPH MARK IS NOT INCLUDED
                End If
            Else ' If not in a table just create the bookmark
                fbApp.Selection.Range.Select()
                fbApp.Selection.Bookmarks.Add(myRangeToBookmark)
            End If
            ' The name is added to the list directly rather than by refilling it from the
            ' document.
            BookmarkListBox.Items.Add(myRangeToBookmark)
            myBookmarkExists = False
            BookmarkNameTextBox.Text = ""
            myRangeToBookmark = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Marks the current selection in Word: outside a table the selection range is shaded
    ''' turquoise; inside a table each of the cells stored by row and column is shaded bright green.
    ''' Previous colours are kept so GetFocusBAC can restore them. Screen updating is off while
    ''' cells are selected one after another and turned back on at the end.
    ''' </summary>
    Private Sub ShadeSelectedCell()
        Dim myNewValue As String = Nothing
        Dim mySavedColor As String = Nothing
        Try
            fbApp.ScreenUpdating = False
            ' Outside a table only the one range is shaded and its old colour index saved.
            If fbApp.Selection.Information(WdInformation.wdWithInTable) = False Then
                r2 = fbApp.Selection.Range
                mySavedBGColor = r2.Shading.BackgroundPatternColorIndex
                r2.Shading.BackgroundPatternColorIndex = WdColorIndex.wdTurquoise
                mySavedBGRangeExists = True
                fbApp.ScreenUpdating = True
                Exit Sub
            End If

            ' When cell is 0 nothing is shaded and no restore is scheduled.
            If cell > 0 Then
                ReDim mycurNumCells(cell - 1)
                ' All colours are read before any cell is painted, so a cell listed twice keeps
                ' its original index rather than green.
                For a As Integer = 0 To cell - 1
                    fbApp.Selection.Tables(1).Cell(CInt(mycurRowIndex(a)), CInt(mycurColIndex(a))).Select()
                    ' The colour index is kept as text in mycurNumCells; GetFocusBAC converts it
                    ' back with CInt.
                    mycurNumCells(a) = CInt(fbApp.Selection.Cells(1).Shading.BackgroundPatternColorIndex)
                Next
                For c As Integer = 0 To cell - 1
                    fbApp.Selection.Tables(1).Cell(CInt(mycurRowIndex(c)), CInt(mycurColIndex(c))).Select()
                    fbApp.Selection.Cells(1).Shading.BackgroundPatternColorIndex = WdColorIndex.wdBrightGreen
                Next
                ' The table is kept so GetFocusBAC can put the colours back wherever the selection is.
                mySavedMultiCellChangeBackRange = fbApp.Selection.Tables(1).Range
                mySavedBGRangeExists = True
            End If
            fbApp.ScreenUpdating = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Copies row and column of the first cell entries of the Cells collection into mycurRowIndex
    ''' and mycurColIndex. Word's collection is 1-based and the arrays 0-based, so entry i comes
    ''' from Cells(i + 1). cell must already hold the count; a value larger than the collection
    ''' makes the access throw into the Catch, and 0 gives empty arrays.
    ''' </summary>
    Private Sub StoreAllCellAddresses(ByVal StoreAddressForSingleCell As Cells)
        Dim myInt As Integer
        Try
            ' The single-cell branch gives the same result the loop would give for cell = 1.
            If cell = 1 Then ' only one cell selected
                ReDim mycurRowIndex(0)
                ReDim mycurColIndex(0)
                mycurRowIndex(0) = StoreAddressForSingleCell(1).RowIndex
                mycurColIndex(0) = StoreAddressForSingleCell(1).ColumnIndex
            Else ' multiple cells selected
                ReDim mycurRowIndex(cell - 1)
                ReDim mycurColIndex(cell - 1)
                For myInt = 0 To (cell - 1)
                    mycurRowIndex(myInt) = StoreAddressForSingleCell(myInt + 1).RowIndex
                    mycurColIndex(myInt) = StoreAddressForSingleCell(myInt + 1).ColumnIndex
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the double-clicked bookmark name at the caret. The name is checked against the
    ''' document first; a name that is gone makes the list refill from the document. Unlike the
    ''' function list, the text and caret are read from the text box at this moment. For "=SUM("
    ''' with caret 5, the name Total gives "=SUM(Total" and caret 10.
    ''' </summary>
    Private Sub BookmarkListBox_MyDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles myBookmarkListBox.DoubleClick
        Dim myInt As Integer = 0

        Dim myBookMarkToAdd As String = vbNullString

        Try
            GetFocusBAC()
            myBookMarkToAdd = BookmarkListBox.ListBox.SelectedItem
            myBookmarkExists = fbApp.ActiveDocument.Bookmarks.Exists(myBookMarkToAdd)

            If myBookmarkExists = False Then
                Dim myMsg As String = "The selected Bookmark no longer exists."
                Dim myTitle As String = "Bookmark Error"
                MessageBox.Show(myMsg, myTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                BookmarkListBox.Items.Clear()
                RefreshBookmarks()
                Exit Sub
            Else
                ' The flag is only needed for the check, so it is cleared again.
                myBookmarkExists = False
                myInt = Len(myBookMarkToAdd)
                myNewString = FormulaWindowTextBox.TextBox.Text
                fRTSavedPosition = FormulaWindowTextBox.SelectionStart
                Dim FWString As String = myNewString.Insert(fRTSavedPosition, myBookMarkToAdd)
                FormulaWindowTextBox.Focus()
                FormulaWindowTextBox.Text = FWString
                fRTSavedPosition = fRTSavedPosition + myInt
                FormulaWindowTextBox.SelectionStart = fRTSavedPosition
                FWString = vbNullString
                myInt = 0

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ' Selects the bookmark chosen in the list in the document.
    Private Sub HighlightBookmarkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighlightBookmarkButton.Click
        Try
            GetFocusBAC()
            Dim myBookmark As String = BookmarkListBox.ListBox.SelectedItem
            ' With nothing selected in the list the button does nothing.
            If myBookmark Is Nothing Then
                Exit Sub
            End If
            ' A stale name makes the list refill from the document.
            If fbApp.ActiveDocument.Bookmarks.Exists(myBookmark) = False Then
                MessageBox.Show("The selected Bookmark no longer exists.", "Bookmark Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                BookmarkListBox.Items.Clear()
                RefreshBookmarks()
                Exit Sub
            End If
            ' Selecting the bookmark moves Word's selection to the bookmarked text.
            fbApp.ActiveDocument.Bookmarks(myBookmark).Select()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Bookmarks the content of the table cell holding the selection. The timer is paused so a tick
    ''' cannot pull activation back to the form, and Word is activated first when the form is
    ''' active. The whole cell is selected; its text ends in the two-character end-of-cell marker,
    ''' so a length above 2 means content and the end is moved back one character to leave the
    ''' marker out, while an empty cell gets a collapsed, zero-length bookmark at its start.
    ''' </summary>
    Private Sub PreserveFRTSelection(ByVal myBOOKMARK As String)
        Dim r As Word.Range = Nothing
        Dim myRange As Word.Range = fbApp.Selection.Range
        Dim myCRange As Word.Cell
        Try
            Timer1.Enabled = False
            If Me.WindowActive Then
                fbApp.Activate()
            End If
            ' Information returns a Variant; True compares unequal to 0, so this is the in-table
            ' test.
            If myRange.Information(WdInformation.wdWithInTable) <> 0 Then
                myCRange = fbApp.Selection.Range.Cells(1)
                r = myCRange.Range
                r.Select()
                If fbApp.Selection.Text.Length > 2 Then
                    fbApp.Selection.MoveEnd(WdUnits.wdCharacter, -1)
                Else
                    fbApp.Selection.Collapse(WdCollapseDirection.wdCollapseStart)
                End If
                fbApp.Selection.Document.Bookmarks.Add(myBOOKMARK, fbApp.Selection)
            End If
            Timer1.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Loads an existing expression field into the Formula Window. In a single table cell the
    ''' selection's own field is tried first and then the cell's field, so a caret anywhere in the
    ''' cell finds it; the field is selected because CursorLocationFormulaWindow reads
    ''' Selection.Fields(1). No field, or a selection across cells, resets the formula to "="; a
    ''' single field of another type leaves the text as it was. The bookmark list is then refilled
    ''' and the caret placed at the end.
    ''' </summary>
    Private Sub RefreshButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        If fbApp.Selection.Information(WdInformation.wdWithInTable) = True Then
            If fbApp.Selection.Cells.Count = 1 Then
                If fbApp.Selection.Fields.Count = 1 Then
                    If fbApp.Selection.Fields(1).Type = WdFieldType.wdFieldExpression Then
                        fbApp.Selection.Fields(1).Select()
                        CursorLocationFormulaWindow()
                    End If
                ElseIf fbApp.Selection.Cells(1).Range.Fields.Count = 1 Then
                    If fbApp.Selection.Cells(1).Range.Fields(1).Type = WdFieldType.wdFieldExpression Then
                        fbApp.Selection.Cells(1).Range.Fields(1).Select()
                        CursorLocationFormulaWindow()
                    End If
                Else
                    FormulaWindowTextBox.Text = "="
                End If
            Else
                FormulaWindowTextBox.Text = "="
            End If
        Else 'NOT IN TABLE
            If fbApp.Selection.Fields.Count = 1 Then
                If fbApp.Selection.Fields(1).Type = WdFieldType.wdFieldExpression Then
                    fbApp.Selection.Fields(1).Select()
                    CursorLocationFormulaWindow()
                End If
            Else
                FormulaWindowTextBox.Text = "="
            End If
        End If
        BookmarkListBox.Items.Clear()
        RefreshBookmarks()
        ' The stored position is the text length, so later insertions go at the end.
        fRTSavedPosition = Len(FormulaWindowTextBox.Text)
        FormulaWindowTextBox.SelectionStart = fRTSavedPosition + 1
    End Sub

    ''' <summary>
    ''' Puts back the shading ShadeSelectedCell changed (the turquoise range r2, or the green table
    ''' cells with the colour indexes kept in mycurNumCells), then gives the focus back to the
    ''' Formula Window.
    ''' </summary>
    Private Sub GetFocusBAC()
        Try
            ' Each stored shading is restored once: the ranges are set to Nothing and the flag
            ' cleared afterwards.
            If mySavedBGRangeExists = True Then
                If r2 IsNot Nothing Then
                    r2.Shading.BackgroundPatternColorIndex = mySavedBGColor
                    r2 = Nothing
                End If
                If mySavedMultiCellChangeBackRange IsNot Nothing Then
                    ' cell and the three arrays must still be the ones ShadeSelectedCell used,
                    ' since each cell is found again by its stored row and column.
                    For a As Integer = 0 To cell - 1
                        mySavedMultiCellChangeBackRange.Tables(1).Cell(CInt(mycurRowIndex(a)), CInt(mycurColIndex(a))).Shading.BackgroundPatternColorIndex = CInt(mycurNumCells(a))
                    Next
                    mySavedMultiCellChangeBackRange = Nothing
                End If
                mySavedBGRangeExists = False
            End If
            ' Focus goes back to the Formula Window even when nothing was shaded.
            FormulaWindowTextBox.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Adds the name of every bookmark of the document to the bookmark list; callers clear the list
    ''' first.
    ''' </summary>
    Private Sub RefreshBookmarks()
        Try
            ' An error part-way leaves the names added so far in the list.
            For Each myBookmark As Word.Bookmark In fbApp.ActiveDocument.Bookmarks
                BookmarkListBox.Items.Add(myBookmark.Name)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the bookmark selected in the list from the document (its text stays), then refills
    ''' the list.
    ''' </summary>
    Private Sub DeleteBookmarkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            GetFocusBAC()
            Dim myBookmarkToDelete As String = BookmarkListBox.ListBox.SelectedItem
            ' Comparing with Nothing also catches an empty string.
            If myBookmarkToDelete = Nothing Then
                MessageBox.Show("Please select a Bookmark name in the list", "Bookmark Name Missing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' A name already gone from the document is skipped; the refill then drops it from the
            ' list.
            If fbApp.ActiveDocument.Bookmarks.Exists(myBookmarkToDelete) = True Then
                fbApp.ActiveDocument.Bookmarks(myBookmarkToDelete).Delete()
            End If
            BookmarkListBox.Items.Clear()
            RefreshBookmarks()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fbApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class
