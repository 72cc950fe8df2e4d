' Lets the user give a Word table a name and then put a formula of the form =sum(name address)
' into the current cell, using a chosen number format. On load, the form reads the saved format
' choices. If the cursor is in a table, DetermineCellAddressForActiveCell fills the name and
' address from a bookmark that already covers that table; otherwise the form waits for a name.
' Naming runs from AssignTableNameButton_Click through TableNameCheck, ApplyTableName and
' AssignTableName, which bookmarks the whole table and puts the form in its named state. Insert
' Link then builds the formula in RunLinkCommand. The form shares open-state flags and bookmark
' lookup results with other modules, and a timer moves focus between the form and Word as the
' mouse passes over or off it.
Imports Word = Microsoft.Office.Interop.Word

Partial Friend Class TableLinkForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    Dim myTableName As String
    ''' <summary>
    ''' Name most recently accepted for the table, taken from the text box in ApplyTableName or from
    ''' an existing bookmark at load; AssignTableName passes it to Bookmarks.Add.
    ''' </summary>
    Dim thisName As String
    ''' <summary>
    ''' Cell the link is made from. It is kept so Select_Table_Name and TableLinkRefresh can return
    ''' the selection to it after the whole table was selected for bookmarking. It stays Nothing
    ''' when the form opened outside a table.
    ''' </summary>
    Dim theCell As Word.Cell
    ''' <summary>
    ''' Load turns screen updating off on this Word instance, so every Catch in the form turns it
    ''' back on.
    ''' </summary>
    Dim objApplication As Word.Application = Globals.ThisAddIn.Application
    Private Shared myFonTSize As Single = 0
    ''' <summary>
    ''' Row and column that FindFormatDisplay found, held as text; both are Nothing when no table
    ''' entry matched. TestForNumberFormat reads both.
    ''' </summary>
    Dim myNumFormat As String
    Dim myDecFormat As String

    ''' <summary>
    ''' Clears the shared open-form flag and references that Load set, so other code no longer
    ''' treats this form as open.
    ''' </summary>
    Private Sub TableLinkForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            MenuAction.FRTFormOpened = False
            myFormLibrary.FRTActiveForm = Nothing
            myFormLibrary.myTableLinkForm = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub TableLinkForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set before the Try, so the shared reference exists even if the rest of loading fails.
        myFormLibrary.myTableLinkForm = Me
        Try
            ' Screen updating stays off while Word is queried and is turned back on at the end or
            ' in the Catch.
            objApplication.ScreenUpdating = False

            'STEP #1
            'SET THE FRT FORM OPEN FLAG
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me
            Me.Icon = My.Resources.BSLogo


            ' TL_Q1 chooses which saved set fills the format controls: when True, the values
            ' InsertTableLinkButton_Click stores; otherwise the underscore-named set.
            If My.Settings.TL_Q1 = True Then
                DecimalsComboBox.Text = My.Settings.DecimalSettingTL
                NumFormatComboBox.Text = My.Settings.NumericFormatTL
                NumericFormatString.Text = My.Settings.NumericStringTL
            Else
                DecimalsComboBox.Text = My.Settings.DecimalSetting_TL
                NumFormatComboBox.Text = My.Settings.NumericFormat_TL
                NumericFormatString.Text = My.Settings.NumericString_TL
            End If

            ' Custom hides the decimals choice and lets the format string be typed. Any other type
            ' makes the string read-only, because UpdateNumFormatControls fills it from the table.
            If NumFormatComboBox.Text = "Custom" Then
                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatString.Enabled = True
            Else

                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatString.Enabled = False
            End If


            ' TimerTL_Tick declares no parameters; VB's relaxed delegate conversion still lets it
            ' handle Tick.
            AddHandler TimerTL.Tick, AddressOf TimerTL_Tick

            'HELP SETUP
            HelpProvider1.HelpNamespace = sProgramDir & "\" & myHelpFile
            HelpProvider1.HelpNamespace = sProgramDir & "\" & myHelpFile
            ' The name box and the format string box both open the same help topic on F1.
            HelpProvider1.SetHelpNavigator(TableNameTextBox, HelpNavigator.Topic)
            HelpProvider1.SetHelpKeyword(TableNameTextBox, "whatistablelink.html")
            HelpProvider1.SetHelpNavigator(NumericFormatString, HelpNavigator.Topic)
            HelpProvider1.SetHelpKeyword(NumericFormatString, "whatistablelink.html")

            'STEP #2
            'DETERMINE IF THE CURSOR IS LOCATED WITHIN A TABLE
            'IF THE CURSOR IS NOT IN A TABLE THEN DISABLE CONTROLS
            If Not objApplication.Selection.Information(Word.WdInformation.wdWithInTable) Then
                ' Outside a table nothing can be named or linked, so both boxes show N/A, naming
                ' is disabled and theCell stays Nothing.
                TableNameTextBox.Text = "N/A"
                TableNameTextBox.SelectionStart = Len(TableNameTextBox.Text) + 1
                LinkToTableCellAddressTextBox.Text = "N/A"
                LinkToTableCellAddressTextBox.SelectionStart = Len(LinkToTableCellAddressTextBox.Text) + 1
                AssignTableNameButton.Enabled = False
                TableNameTextBox.Enabled = False
            Else

                'ASSUME THE CURSOR IS LOCATED IN A TABLE CELL...
                'SO SET THE PUBLIC VARIABLE EQUAL TO THE CELL LOCATION
                'POPULATE SELECTED CELL ADDRESS
                'NOW EXECUTE THIS FUNCTION

                theCell = objApplication.Selection.Cells(1)
                ' Only the first cell of a multi-cell selection was kept; this looks for a
                ' bookmark already covering its table and, if there is one, shows the form in its
                ' named state.
                DetermineCellAddressForActiveCell()

            End If

            KryptonManager.GlobalPaletteMode = My.Settings.FormAppearance

            objApplication.ScreenUpdating = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' On each tick, the form takes focus when the mouse is over it and Word is activated when the
    ''' mouse leaves, so keyboard focus follows the pointer between form and document.
    ''' </summary>
    Private Sub TimerTL_Tick()

        Dim myLowerLeftPoint As Point = MousePosition

        'DETERMINE IF MOUSE IS LOCATED WITHIN THE SURFACE AREA OF THE ACTIVE FORM
        Dim boolOvercontrol As Boolean 'notice how this is a boolean (true or false)
        'Notice how the point is compared to the actual coordinates of the form
        boolOvercontrol = myLowerLeftPoint.X >= Me.Left And myLowerLeftPoint.Y >= Me.Top And myLowerLeftPoint.X < Me.Right And myLowerLeftPoint.Y < Me.Bottom

        Try
            If boolOvercontrol = True Then
                If Not Me.WindowActive Then

                    Me.Focus()

                End If
            Else
                If Me.WindowActive Then

                    objApplication.Activate()
                End If
            End If
        Catch ex As Exception
            ' The timer is stopped before the error box so the box is not raised again on the next
            ' tick.
            TimerTL.Enabled = False
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
            ' Closing raises FormClosed, which clears the shared flags.
            Me.Close()
        End Try

    End Sub


    'SUB #1
    Private Sub TableLinkRefresh()
        ' Returns the form to the unnamed state that ShowTableNamed set: name box cleared and
        ' editable, Assign re-enabled and Insert hidden. Any bookmark already added to the
        ' document is left in place.
        Try

            'CLEAR THE TEXT IN THE CONTROLS
            TableNameTextBox.Text = ""
            TableNameTextBox.Enabled = True 'ADDED CODE

            'NOW RE-ENABLE BUTTON LABELED TABLE NAME
            AssignTableNameButton.Text = "Assign A Name"
            AssignTableNameButton.Enabled = True

            'MAKE THE INSERT LINK BUTTON INVISIBLE
            InsertTableLinkButton.Visible = False

            LinkToTableCellAddressTextBox.Text = "N/A"

            'FUTURE REVELATION....THIS TEXT BOX DOESN'T
            'CONTINUOUSLY DISPLAY THE ABOVE LABEL
            TableNameTextBox.Enabled = True

            'REFOCUS BACK ON THE CELL
            If theCell IsNot Nothing Then theCell.Select()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    'SUB #2
    Private Sub InvalidCharactersMsg()

        ' Shown both for a name with characters other than digits and ASCII letters and for an
        ' empty name.
        Dim mystring As String, MyTitle As String

        mystring = "The table name is invalid. Please type a valid name" & vbCr & "in the text box then click the 'Assign A Name' button"
        mystring = mystring & vbCr & "to continue. A valid name has no spaces and should"
        mystring = mystring & vbCr & "consist of alphabetical and/or numeric characters"
        mystring = mystring & vbCr & "only. No special characters permitted."
        MyTitle = "Invalid Table Name"
        MessageBox.Show(mystring, MyTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    'SUB #3
    Private Sub AssignTableName()
        ' Expects the whole table to be selected, as ApplyTableName leaves it, so the bookmark
        ' spans the table. If Word rejects the name, Add raises an error, the Catch shows it, and
        ' no bookmark is added.
        Try
            'CREATE A BOOKMARK WITH THE TABLE NAME AT THE SELECTED RANGE
            With objApplication.ActiveDocument.Bookmarks
                .Add(thisName, objApplication.Selection.Range)
                .DefaultSorting = Word.WdBookmarkSortBy.wdSortByName
                .ShowHidden = False
            End With
            ' Moves the selection from the table back to theCell and shows that cell's address.
            Call Select_Table_Name()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    'SUB #4
    Private Sub RunLinkCommand()
        Try
            ' The local thisName shadows the field, so the formula uses the current box text
            ' rather than the name last bookmarked.
            Dim myLinkCommand As String
            Dim myCellAddress As String, thisName As String, myNumericFormatString As String

            thisName = TableNameTextBox.Text
            myCellAddress = LinkToTableCellAddressTextBox.Text
            myNumericFormatString = NumericFormatString.Text

            ' With table name Sales and address B3, the formula is =sum(Sales B3).
            myLinkCommand = "=sum(" & thisName & " " & myCellAddress & ")"

            ' InStr returns a 1-based position, or 0 when not found, and any nonzero position
            ' counts as True. A format string containing % therefore gives =sum(Sales B3)*100.
            If InStr(myNumericFormatString, "%") Then myLinkCommand = myLinkCommand + "*100"

            ' The two bookmark helpers run only when the selection is inside a table, one before
            ' InsertFormula and one after it.
            If objApplication.Selection.Range.Information(Word.WdInformation.wdWithInTable) = True Then CheckIfBookMarkExists()

            ' InsertFormula puts a formula field at the selection, using the format string as its
            ' number format.
            objApplication.Selection.InsertFormula(myLinkCommand.ToString, myNumericFormatString.ToString)

            If objApplication.Selection.Range.Information(Word.WdInformation.wdWithInTable) = True Then PreserveBookMark()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    'SUB #5
    Private Sub Select_Table_Name()
        ' These two calls are outside the Try, so a Nothing theCell, or a failure in
        ' DetermineCellAddress, goes to the caller's Catch.
        theCell.Select()
        Call DetermineCellAddress()

        'NOW LETS POPULATE THE TAB 'CONTROLS
        Try

            ' Reads the shared myCellAddress after DetermineCellAddress has run for the newly
            ' selected theCell, and puts the caret after its last character.
            LinkToTableCellAddressTextBox.Text = myCellAddress
            LinkToTableCellAddressTextBox.SelectionStart = Len(myCellAddress) + 1
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    'SUB #6
    'DETERMINE VALIDITY OF NAME
    Private Sub TableNameCheck()
        Dim myvar As String, I As Single, numCount As Single, invalidChar As Single
        myvar = TableNameTextBox.Text
        'CHECK THAT ALL CHARACTERS IN THE STRING ARE ALPHANUMERIC

        Try
            ' Counts each character that is not a digit or an ASCII letter. Q1 Sales counts 1 for
            ' the space and is rejected, while Sales2 counts 0. An empty box skips the loop with a
            ' count of 0 and reaches ApplyTableName, which rejects it.
            numCount = 0
            invalidChar = Len(TableNameTextBox.Text)

            If invalidChar > 0 Then

                For I = 0 To invalidChar - 1
                    Dim letter As Char
                    letter = myvar(I)

                    ' The empty branches accept digits, A to Z (codes 65 to 90) and a to z (codes
                    ' 97 to 122).
                    If IsNumeric(letter) Then

                    ElseIf Asc(letter) >= 65 And Asc(letter) <= 90 Then

                    ElseIf Asc(letter) >= 97 And Asc(letter) <= 122 Then

                    Else
                        numCount = numCount + 1

                    End If
                Next I
            End If

            If numCount = 0 Then
                Call ApplyTableName()
            Else

                Call InvalidCharactersMsg()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True

        End Try
    End Sub

    'SUB #7
    Private Sub TestForNumberFormat()

        Try
            ' myNumDecArray runs before myNumFormatArray is read, both here and in
            ' UpdateNumFormatControls.
            Call myNumDecArray()

            ' Looks for ResidentNumFormat in the table; with no match, myNumFormat stays Nothing
            ' and the form shows Custom with 0 decimals.
            Call FindFormatDisplay()
            If myNumFormat = Nothing Then
                NumFormatComboBox.Text = "Custom"
                DecimalsComboBox.Text = "0"

            Else

                ' Rows map to type names in the same order UpdateNumFormatControls uses: 0
                ' Standard, 1 Fixed, 2 Currency $, 3 Percent.
                If myNumFormat = 0 Then
                    NumFormatComboBox.Text = "Standard"
                ElseIf myNumFormat = 1 Then
                    NumFormatComboBox.Text = "Fixed"
                ElseIf myNumFormat = 2 Then
                    NumFormatComboBox.Text = "Currency $"
                ElseIf myNumFormat = 3 Then
                    NumFormatComboBox.Text = "Percent"
                End If

                ' myDecFormat is text compared as a number. Columns 0 to 6 show their own index as
                ' the decimal count, while columns 7 and 8 show 0 and 2, so a match in column 8
                ' displays as 2 decimals.
                If myDecFormat < 7 Then
                    DecimalsComboBox.Text = myDecFormat
                ElseIf myDecFormat = 7 Then
                    DecimalsComboBox.Text = "0"
                ElseIf myDecFormat = 8 Then
                    DecimalsComboBox.Text = "2"
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try

    End Sub

    'SUB #8
    'UPDATE THE NUM FORMAT FORM CONTROLS
    Private Sub UpdateNumFormatControls()
        Try
            Call myNumDecArray()

            If NumFormatComboBox.Text = "Custom" Then

                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False

                NumericFormatString.Enabled = True
            Else

                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True

                NumericFormatString.Enabled = False

                ' The row comes from the type name and the column from the decimals text converted
                ' to an index, so Fixed with 2 reads myNumFormatArray(1, 2). A type outside these
                ' four leaves the format string unchanged.
                If NumFormatComboBox.Text = "Standard" Then
                    NumericFormatString.Text = myNumFormatArray(0, DecimalsComboBox.Text)
                ElseIf NumFormatComboBox.Text = "Fixed" Then
                    NumericFormatString.Text = myNumFormatArray(1, DecimalsComboBox.Text)
                ElseIf NumFormatComboBox.Text = "Currency $" Then
                    NumericFormatString.Text = myNumFormatArray(2, DecimalsComboBox.Text)
                ElseIf NumFormatComboBox.Text = "Percent" Then
                    NumericFormatString.Text = myNumFormatArray(3, DecimalsComboBox.Text)
                End If

            End If
            ' Focus goes back to the name box with the caret after its text.
            TableNameTextBox.Focus()
            TableNameTextBox.SelectionStart = Len(TableNameTextBox.Text) + 1

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub FindFormatDisplay()


        'INITIALZE GLOBAL VARIABLES
        myNumFormat = Nothing
        myDecFormat = Nothing

        'INITIALIZE LOCAL VARIABLES
        Dim numCountFor, decCountFor As Integer
        Dim formatStringValue As String


        Try

            ' Scans all 4 rows by 9 columns in row order and keeps the last match, so a string
            ' found in two cells resolves to the later one.
            For numCountFor = 0 To 3
                For decCountFor = 0 To 8

                    formatStringValue = myNumFormatArray(numCountFor, decCountFor)
                    If ResidentNumFormat = formatStringValue Then
                        ' The Integer indexes are stored as text in the String fields.
                        myNumFormat = numCountFor
                        myDecFormat = decCountFor
                    End If
                Next decCountFor
            Next numCountFor

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try

    End Sub

    'SUB #9
    ''' <summary>
    ''' Fills the form for theCell at load. A table already named (a bookmark covering it) shows its
    ''' name and theCell's address, ready for Insert Link; otherwise the form waits for a name.
    ''' </summary>
    Private Sub DetermineCellAddressForActiveCell()
        Try
            ' The lookup result is read from the shared SameTableBMExist and myTableBookmarkName.
            ' Both are reset after use so a later lookup does not see this table's result.
            CellAddressForm.DetermineTableBMName()
            If SameTableBMExist = True Then
                thisName = myTableBookmarkName
                TableNameTextBox.Text = thisName
                myTableBookmarkName = Nothing
                SameTableBMExist = False
                ' Select_Table_Name selects theCell and shows its address, then ShowTableNamed
                ' locks the name and offers Insert Link.
                Call Select_Table_Name()
                Call ShowTableNamed()
            Else
                AssignTableNameButton.Text = "Assign A Name"
                LinkToTableCellAddressTextBox.Text = "N/A"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    'SUB #10
    ''' <summary>
    ''' Runs once TableNameCheck has passed the typed name: the whole table holding the selection is
    ''' bookmarked under it, its selected cell becomes theCell and Insert Link is offered.
    ''' </summary>
    Private Sub ApplyTableName()
        Try
            ' TableNameCheck lets an empty box through, and a bookmark needs a name.
            If TableNameTextBox.Text = "" Then
                Call InvalidCharactersMsg()
                Exit Sub
            End If
            thisName = TableNameTextBox.Text
            ' theCell is taken before the table is selected, because afterwards Selection.Cells(1)
            ' would be the table's first cell rather than the one the user chose.
            theCell = objApplication.Selection.Cells(1)
            ' Selecting the whole table makes the bookmark added by AssignTableName cover all of
            ' it.
            objApplication.Selection.Tables(1).Select()
            Call AssignTableName()
            ' AssignTableName reports a name Word refuses (one starting with a digit, say).
            If objApplication.ActiveDocument.Bookmarks.Exists(thisName) Then Call ShowTableNamed()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The named state; TableLinkRefresh undoes it.
    ''' </summary>
    Private Sub ShowTableNamed()
        ' Locking the name box and the Assign button keeps the box text equal to the bookmarked
        ' name until Refresh.
        TableNameTextBox.Enabled = False
        AssignTableNameButton.Text = "Name Assigned"
        AssignTableNameButton.Enabled = False
        InsertTableLinkButton.Visible = True
    End Sub

    Private Sub AssignTableNameButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignTableNameButton.Click
        Try
            'STEP #1
            'DETERMINE IF CURSOR LOCATED WITHIN A TABLE
            'IF NOT -INFORM THE USER PRIOR TO EXITING SUB   
            If Not objApplication.Selection.Information(Word.WdInformation.wdWithInTable) Then
                Dim msgtext As String
                Dim msgtitle As String


                ' vbCr splits the message over two lines.
                msgtext = "The cursor is not located" & vbCr & "within a table."
                msgtitle = "Unable To Name Table"
                MessageBox.Show(msgtext, msgtitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                'NOW DETERMINE IF THE NAME ENTERED INTO THE TEXTBOX IS VALID.
                'THE FOLLOWING SUB CALLS A SUB IF VALID.  IF NOT THE USER 
                'IS INFORMED THE NAME IS INVALID AND THEN THE SUB EXITS

                TableNameCheck()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub InsertTableLinkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertTableLinkButton.Click
        Try

            ' RunLinkCommand shows its own errors, so the settings below are saved even when no
            ' formula was inserted.
            Call RunLinkCommand()

            ' Stored under the TL names that Load reads when TL_Q1 is True.
            My.Settings.NumericStringTL = NumericFormatString.Text
            My.Settings.DecimalSettingTL = DecimalsComboBox.Text
            My.Settings.NumericFormatTL = NumFormatComboBox.Text

            TableNameTextBox.Focus()
            TableNameTextBox.SelectionStart = Len(TableNameTextBox.Text) + 1


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub HelpLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        Try
            ' Opens the same topic that F1 shows for the name and format boxes.
            System.Windows.Forms.Help.ShowHelp(Me, sProgramDir & "\" & myHelpFile, HelpNavigator.Topic, "whatistablelink.html")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Items 1 to 5 set the format type from their caption. The caption must match a type name that
    ''' UpdateNumFormatControls tests, or the format string stays as it was.
    ''' </summary>
    Private Sub KryptonContextMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem1.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem1.Text
            UpdateNumFormatControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem2.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem2.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem3.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem3.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem4.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem4.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem5.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem5.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Items 6 to 12 set the decimal count from their caption. UpdateNumFormatControls then
    ''' converts it to the column index into myNumFormatArray, so it must be a number that table has
    ''' a column for.
    ''' </summary>
    Private Sub KryptonContextMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem6.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem6.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem7.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem7.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem8.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem8.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem9.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem9.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem10.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem10.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem11.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem11.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem12.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem12.Text
            UpdateNumFormatControls()
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to its unnamed state so another name can be assigned; the document is not
    ''' changed.
    ''' </summary>
    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        Call TableLinkRefresh()
    End Sub


End Class
