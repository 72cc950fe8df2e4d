' Lets the user link to a cell of the Word table the cursor was in when the form opened, and
' choose the number format for that link. On load it seeds the format controls from the saved
' settings, records the table's first selected cell and shows that cell's reference, which
' FormulaInserter.CaptureSingleCell works out. Naming a table runs ValidateTableName and then
' AssignTableName. Inserting a link writes a REF formula through Word and saves the chosen formats
' for the next session. Load and close register and clear this form in myFormLibrary and
' MenuAction, and every handler shows its own errors and turns Word screen updating back on.
Imports ComponentFactory.Krypton.Toolkit
Imports Word = Microsoft.Office.Interop.Word

Partial Friend NotInheritable Class TableLinkForm
    Dim aValueToPopulate As String
    ''' <summary>
    ''' Bookmark name that AddTableBookmark places over the current selection range.
    ''' </summary>
    Dim DocumentTableName As String
    ''' <summary>
    ''' Cell the reference is always measured from, so that moving the cursor in Word does not
    ''' change which cell the reference box reports.
    ''' </summary>
    Dim TableStartCell As Word.Cell
    Dim TableWordApplication As Word.Application
    ''' <summary>
    ''' Row index (as text) of the TableFormulaModule.Labels entry that matched
    ''' MenuAction._statusText, set by FIND_LAST_USED_Decimal; Nothing when no entry matched.
    ''' </summary>
    Dim TableLastReference As String
    ''' <summary>
    ''' Column index (as text) of that same matching Labels entry; PopulateContextMenu maps it to a
    ''' decimals choice.
    ''' </summary>
    Dim LastAutonumText As String

    ''' <summary>
    ''' The Word Application is fetched before InitializeComponent, so it is already set when the
    ''' Load handler and the other handlers run.
    ''' </summary>
    Public Sub New()
        TableWordApplication = AddInAccessor.GetAddIn().Application

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Shared FormOffset As Single = 0

    ''' <summary>
    ''' Undoes the registrations made in TableLinkForm_Load, so the add-in no longer hands out this
    ''' closed instance and can open a new one.
    ''' </summary>
    Private Sub TableLinkForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try                                       'When this form is closed
            MenuAction._reuseOpenForms = False            'Inform the Addin that the TLF is closed so that it can be re-opened if required
            myFormLibrary.FRTActiveForm = Nothing              'Assign no form object to it
            myFormLibrary.myTableLinkForm = Nothing     'Inform the session the interface form is no longer active
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The form registers itself in myFormLibrary before the Try, so the registration is in place
    ''' even if a later step fails.
    ''' </summary>
    Private Sub TableLinkForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myFormLibrary.myTableLinkForm = Me                    'Inform the main code this form is loading
        Try
            TableWordApplication.ScreenUpdating = False             'Turn off screen updating as it will otherwise flicker
            MenuAction._reuseOpenForms = True       ' Inform the Addin that the TableLinkForm (TLF) form is active
            myFormLibrary.FRTActiveForm = Me                             'Assign this form object to it
            Me.Icon = Resources2.GetIcon()
            'set number formats
            If SettingsAccess.GetSettings().TL_Q1 Then
                DecimalsComboBox.Text = SettingsAccess.GetSettings().DecimalSettingTL
                NumFormatComboBox.Text = SettingsAccess.GetSettings().NumericFormatTL
                NumericFormatString.Text = SettingsAccess.GetSettings().NumericStringTL
            Else
                DecimalsComboBox.Text = SettingsAccess.GetSettings().DecimalSetting_TL
                NumFormatComboBox.Text = SettingsAccess.GetSettings().NumericFormat_TL
                NumericFormatString.Text = SettingsAccess.GetSettings().NumericString_TL
            End If
            ' Same rule as LOAD_DECIMALS_CM: with "Formula" the user types the format string and
            ' the decimals choice is hidden; with any other format the string is filled from the
            ' Labels grid and cannot be edited.
            If NumFormatComboBox.Text = "Formula" Then
                DecimalsComboBox.Visible = False
                DecimalsLabel.Visible = False
                NumericFormatString.Enabled = True
            Else
                DecimalsComboBox.Visible = True
                DecimalsLabel.Visible = True
                NumericFormatString.Enabled = False
            End If
            ' With relaxed delegate conversion, AddHandler lets the parameterless TimerTL_Tick
            ' serve as the Tick handler, which a Handles clause would not allow.
            AddHandler TimerTL.Tick, AddressOf TimerTL_Tick
            'Form Property "ShowHelp" set to true, so help reference set to window
            Me.HelpProvider1.HelpNamespace = LicenseModule.InstallPath & "." & LicenseModule.KeyPath
            Me.HelpProvider1.HelpNamespace = LicenseModule.InstallPath & "." & LicenseModule.KeyPath
            Me.HelpProvider1.SetHelpNavigator(Me.TableNameTextBox, HelpNavigator.Topic)
            Me.HelpProvider1.SetHelpKeyword(Me.TableNameTextBox, "Table Group")
            Me.HelpProvider1.SetHelpNavigator(Me.NumericFormatString, HelpNavigator.Topic)
            Me.HelpProvider1.SetHelpKeyword(Me.NumericFormatString, "Table Group")

            'allow page change only when there is a tbl at i.p.
            If Not TableWordApplication.Selection.Information(Word.WdInformation.wdWithInTable) Then
                ' Outside a table both boxes show a placeholder and naming is disabled, so until
                ' ResetTableName re-enables them the user cannot name a table from this instance.
                TableNameTextBox.Text = "Not a table" & Chr(0)
                ' Moves the caret to the end of the placeholder text.
                TableNameTextBox.SelectionStart = Len(TableNameTextBox.Text) + 1
                Me.LinkToTableCellAddressTextBox.Text = "Not a table" & Chr(0)
                Me.LinkToTableCellAddressTextBox.SelectionStart = Len(LinkToTableCellAddressTextBox.Text) + 1
                Me.AssignTableNameButton.Enabled = False
                Me.TableNameTextBox.Enabled = False
            Else
                ' TableStartCell is only set here. When the form opens outside a table it stays
                ' Nothing: RefreshButton_Click then returns at once, ResetTableName selects no cell.
                TableStartCell = TableWordApplication.Selection.Cells(1)
                ' Fills the reference box straight away, so the form opens showing the address of
                ' the captured start cell.
                RefreshButton_Click()
            End If
            ' The palette is applied and screen updating restored only after every control is
            ' filled; on an error the catch restores screen updating instead.
            Me.KryptonManager.GlobalPaletteMode = SettingsAccess.GetSettings().FormAppearance
            TableWordApplication.ScreenUpdating = True
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Hands focus back and forth between this form and Word, depending on where the mouse pointer
    ''' is.
    ''' </summary>
    Private Sub TimerTL_Tick()
        Dim MouseOverForm As Boolean
        ' Both the form bounds and Control.MousePosition are in screen coordinates. Example: Left
        ' 100, Top 50, Right 400, Bottom 300 gives a 300 by 250 rectangle; a pointer at (250,120)
        ' is inside, (500,120) is not. Contains counts the right and bottom edges as outside.
        MouseOverForm = New Rectangle(Me.Left, Me.Top, Me.Right - Me.Left, Me.Bottom - Me.Top).Contains(Control.MousePosition)
        Try
            If MouseOverForm Then
                ' Over the form, an inactive form takes focus so its controls respond at once.
                If Not Me.WindowActive Then
                    Me.Focus()
                End If
            Else
                ' Away from the form, an active form gives way to Word, so typing and clicks go
                ' back to the document.
                If Me.WindowActive Then
                    Me.TableWordApplication.Activate()    'Ensure focus stays back on the table
                End If
            End If
        Catch myError As Exception
            ' The timer is stopped before the error box so a failure is not reported again on every
            ' tick.
            TimerTL.Enabled = False
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
            Me.Close()
        End Try
    End Sub 'Keep TL form on TopMost

    ''' <summary>
    ''' Puts the naming controls back to the state for entering a new name: empty enabled text box,
    ''' button reading "Assign Name", insert button hidden, reference box back to its placeholder.
    ''' </summary>
    Private Sub ResetTableName()
        Try
            TableNameTextBox.Text = String.Empty
            TableNameTextBox.Enabled = True
            AssignTableNameButton.Text = "Assign Name"
            AssignTableNameButton.Enabled = True
            InsertTableLinkButton.Visible = False
            LinkToTableCellAddressTextBox.Text = "Not a table" & Chr(0)
            TableNameTextBox.Enabled = True
            ' Reselecting the start cell keeps Word's selection on the table whose name is being
            ' entered.
            If TableStartCell IsNot Nothing Then TableStartCell.Select()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' The rule stated here is the one ValidateTableName enforces: only ASCII letters and digits.
    ''' </summary>
    Private Sub ShowInvalidNameMessage()
        Dim message As String = "The table name may only contain letters and digits."
        Dim title As String = "Invalid Table Name"
        MessageBox.Show(message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Adds a bookmark called DocumentTableName over the current selection. Errors Word raises,
    ''' such as a name it rejects, go to the catch.
    ''' </summary>
    Private Sub AddTableBookmark()
        Try
            Dim tableCollection As Word.Bookmarks = TableWordApplication.ActiveDocument.Bookmarks
            tableCollection.Add(DocumentTableName, TableWordApplication.Selection.Range)
            ' Bookmarks are listed by name and hidden ones are not shown; this affects only how
            ' Word lists them.
            tableCollection.DefaultSorting = Word.WdBookmarkSortBy.wdSortByName
            tableCollection.ShowHidden = False
            tableCollection = Nothing
            ' Recalculates the start cell's reference once the bookmark exists.
            RefreshButton_Click()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Builds the field text from the name and address boxes. Example: name "Sales" and address
    ''' "B3" give "REF Sales B3". If the format string contains "Formula" it becomes "REF Sales
    ''' B3\p". Word then inserts it with that format string.
    ''' </summary>
    Private Sub InsertTableLink()
        Dim QuestionToUser As String
        Dim num As String
        Dim tableName As String
        Dim linkAddress As String
        Try
            tableName = TableNameTextBox.Text
            linkAddress = LinkToTableCellAddressTextBox.Text
            num = NumericFormatString.Text
            QuestionToUser = "REF" & Chr(32) & tableName & Chr(32) & linkAddress
            ' InStr returns the 1-based position or 0, so any match converts to True.
            If InStr(num, "Formula") Then
                QuestionToUser = QuestionToUser & "\p"
            End If
            ' StampActivity before the insert and InsertBookmarks after it each check the
            ' selection at that moment, so each runs only if the selection is inside a table at
            ' that point.
            If TableWordApplication.Selection.Range.Information(Word.WdInformation.wdWithInTable) = True Then
                TableFormulaModule.StampActivity()
            End If
            TableWordApplication.Selection.InsertFormula(QuestionToUser.ToString, num.ToString)
            If TableWordApplication.Selection.Range.Information(Word.WdInformation.wdWithInTable) = True Then
                TableFormulaModule.InsertBookmarks()
            End If
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub RefreshButton_Click() Handles RefreshButton.Click
        ' The start cell is selected before CaptureSingleCell, whose result is read from
        ' FormulaInserter._formulaReference. These two calls sit outside the Try, so their errors
        ' reach the caller. Opened outside a table there is no start cell and nothing to refresh.
        If TableStartCell Is Nothing Then Exit Sub
        TableStartCell.Select()
        FormulaInserter.CaptureSingleCell()
        Try
            ' Shows whatever CaptureSingleCell left in FormulaInserter._formulaReference and moves
            ' the caret after it.
            LinkToTableCellAddressTextBox.Text = FormulaInserter._formulaReference
            LinkToTableCellAddressTextBox.SelectionStart = Len(FormulaInserter._formulaReference) + 1
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Counts characters outside 0-9, A-Z (codes 65-90) and a-z (97-122). Example: "Table1" has 0
    ''' invalid, so AssignTableName runs; "Q 1" has 1 (the space), so the error message is shown
    ''' instead.
    ''' </summary>
    Private Sub ValidateTableName()
        Dim invalidCount, position As Single
        Dim character As Char
        Dim tableName As String = TableNameTextBox.Text
        Dim nameLength As Single
        Try
            invalidCount = 0
            ' Empty text skips the loop and leaves the count at 0, so AssignTableName is still
            ' called for a blank name.
            nameLength = Len(TableNameTextBox.Text)
            If nameLength > 0 Then
                For position = 0 To nameLength - 1
                    character = tableName(CInt(position))
                    If IsNumeric(character) Then Continue For
                    If Asc(character) >= 65 And Asc(character) <= 90 Then Continue For
                    ' Accented letters such as "é" have codes above 122, so they count as invalid
                    ' even though they are letters.
                    If Asc(character) >= 97 And Asc(character) <= 122 Then Continue For
                    invalidCount += 1
                Next
            End If
            If invalidCount = 0 Then
                AssignTableName()
            Else
                ShowInvalidNameMessage()
            End If
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Restores the format and decimals choices from the Labels entry whose text matches
    ''' MenuAction._statusText. Example: a match at Labels(2,3) gives format "0.00" and decimals
    ''' "3". With no match the defaults are "Formula" and "No Decimals (0)".
    ''' </summary>
    Private Sub PopulateContextMenu()
        Try
            TableFormulaModule.InitLabels()
            FIND_LAST_USED_Decimal()
            ' A String compared with Nothing tests as an empty string, and FIND_LAST_USED_Decimal
            ' sets this field either to Nothing or to "0" through "3".
            If TableLastReference = Nothing Then 'decimals not previously used do not require a setting
                Me.NumFormatComboBox.Text = "Formula"
                Me.DecimalsComboBox.Text = "No Decimals (0)"
            Else
                If TableLastReference = 0 Then
                    Me.NumFormatComboBox.Text = "0"
                ElseIf TableLastReference = 1 Then
                    Me.NumFormatComboBox.Text = "0.0"
                ElseIf TableLastReference = 2 Then
                    Me.NumFormatComboBox.Text = "0.00"
                ElseIf TableLastReference = 3 Then
                    Me.NumFormatComboBox.Text = ",000"
                End If
                ' VB converts the column text to a number here: columns 0 to 6 are shown as the
                ' digit itself, 7 as "No Decimals (0)", and 8 as "2 Digits After The Point".
                If LastAutonumText < 7 Then 'something was used before and not in the coming menu
                    Me.DecimalsComboBox.Text = LastAutonumText
                ElseIf LastAutonumText = 7 Then  'no decimals
                    Me.DecimalsComboBox.Text = "No Decimals (0)"
                ElseIf LastAutonumText = 8 Then  'nothing in list
                    Me.DecimalsComboBox.Text = "2 Digits After The Point"
                End If
            End If
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' For a fixed format, the row comes from the format (0 "0", 1 "0.0", 2 "0.00", 3 ",000") and
    ''' the column from the decimals text. Example: "0.0" with decimals "2" loads Labels(1,2) into
    ''' the format string.
    ''' </summary>
    Private Sub LOAD_DECIMALS_CM()
        Try
            TableFormulaModule.InitLabels()
            'change appearance with or without decimals
            If NumFormatComboBox.Text = "Formula" Then
                Me.DecimalsComboBox.Visible = False
                Me.DecimalsLabel.Visible = False
                Me.NumericFormatString.Enabled = True
            Else
                Me.DecimalsComboBox.Visible = True
                Me.DecimalsLabel.Visible = True
                Me.NumericFormatString.Enabled = False
                If NumFormatComboBox.Text = "0" Then
                    ' CInt needs decimals text that is a number. Text such as "No Decimals (0)"
                    ' throws, and the catch shows the message without changing the format string.
                    Me.NumericFormatString.Text = TableFormulaModule.Labels(0, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = "0.0" Then
                    Me.NumericFormatString.Text = TableFormulaModule.Labels(1, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = "0.00" Then
                    Me.NumericFormatString.Text = TableFormulaModule.Labels(2, CInt(DecimalsComboBox.Text))
                ElseIf NumFormatComboBox.Text = ",000" Then
                    Me.NumericFormatString.Text = TableFormulaModule.Labels(3, CInt(DecimalsComboBox.Text))
                End If
            End If
            ' Focus goes back to the name box with the caret at the end, so the user can keep
            ' typing after choosing from the menu.
            Me.TableNameTextBox.Focus()
            Me.TableNameTextBox.SelectionStart = Len(Me.TableNameTextBox.Text) + 1
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Scans the 4 by 9 Labels grid, row by row, for the text held in MenuAction._statusText.
    ''' </summary>
    Private Sub FIND_LAST_USED_Decimal()
        ' Clearing both fields first means that when nothing matches they read Nothing, which
        ' PopulateContextMenu treats as "never used".
        TableLastReference = Nothing
        LastAutonumText = Nothing
        Try
            Dim ItemToCompare As String
            For i As Integer = 0 To 3
                For j As Integer = 0 To 8
                    ItemToCompare = TableFormulaModule.Labels(i, j)
                    ' Later matches overwrite earlier ones, so if a text appears more than once
                    ' the last match in row-by-row order wins.
                    If MenuAction._statusText = ItemToCompare Then
                        TableLastReference = CStr(i)   'Format - I
                        LastAutonumText = CStr(j)      'Decs - J
                    End If
                Next
            Next
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Checks where the cursor is at the moment of the click, not the stored start cell, so moving
    ''' the cursor out of the table blocks naming.
    ''' </summary>
    Private Sub AssignTableNameButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignTableNameButton.Click
        Try
            If Not TableWordApplication.Selection.Information(Word.WdInformation.wdWithInTable) Then
                Dim message As String = "Place the cursor inside a table first."
                Dim title As String = "No Table Selected"
                MessageBox.Show(message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ValidateTableName()
            End If
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' InsertTableLink catches its own errors, so the three settings below are saved even when the
    ''' insert failed.
    ''' </summary>
    Private Sub InsertTableLinkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertTableLinkButton.Click
        Try
            InsertTableLink()
            ' These are the non-underscore settings, which TableLinkForm_Load reads when TL_Q1 is
            ' set.
            SettingsAccess.GetSettings().NumericStringTL = NumericFormatString.Text
            SettingsAccess.GetSettings().DecimalSettingTL = DecimalsComboBox.Text
            SettingsAccess.GetSettings().NumericFormatTL = NumFormatComboBox.Text
            TableNameTextBox.Focus()
            TableNameTextBox.SelectionStart = Len(TableNameTextBox.Text) + 1
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub HelpLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        Try ' Display the help information for the "Table Group" topic
            Help.ShowHelp(Me, LicenseModule.InstallPath & "." & LicenseModule.KeyPath, HelpNavigator.Topic, "Table Group")
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Context menu items 1 to 5 put their text into the format box; LOAD_DECIMALS_CM then shows or
    ''' hides the decimals controls and fills the format string to match.
    ''' </summary>
    Private Sub KryptonContextMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem1.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem1.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem2.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem2.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem3.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem3.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem4.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem4.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem5.Click
        Try
            NumFormatComboBox.Text = KryptonContextMenuItem5.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Items 6 to 12 set the decimals box instead. Unless the format is "Formula", their text is
    ''' turned into the Labels column by CInt in LOAD_DECIMALS_CM.
    ''' </summary>
    Private Sub KryptonContextMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem6.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem6.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem7.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem7.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem8.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem8.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem9.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem9.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem10.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem10.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonContextMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem11.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem11.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Like items 6 to 11, this item only writes the decimals text; the format box keeps its
    ''' current value.
    ''' </summary>
    Private Sub KryptonContextMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonContextMenuItem12.Click
        Try
            DecimalsComboBox.Text = KryptonContextMenuItem12.Text
            LOAD_DECIMALS_CM()
        Catch myError As Exception
            MessageBox.Show(myError.Message, "Formula Builder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TableWordApplication.ScreenUpdating = True
        End Try
    End Sub

End Class
