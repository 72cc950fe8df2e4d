Imports ComponentFactory.Krypton.Toolkit
Imports Word = Microsoft.Office.Interop.Word

Public Class FinancialTablesForm


    Dim myapp As Word.Application
    Dim myfontsize As String
    Dim mytabwidth As String
    Dim mypgwidth As Integer
    Dim mydecimal As String
    Dim myFntSz As Single
    Dim mysp As Single
    Dim mynumcols As Single
    Dim mydecimals As String
    Private Shared mySF As Single = 0
    Dim mytabsz As Double

    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub New()
        '
        ' constructor to initiate variables
        '
        MyBase.New()

        myapp = Globals.ThisAddIn.Application
        InitializeComponent()

    End Sub
    
    
    ' ''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub FinancialTablesForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '
        ' Removes the Form from the Collection
        ' when it is closed by cliking the Close Form box
        '
        Try
            ' Clearing these entries lets the form be opened again after it closes.
            MenuAction.FRTFormOpened = False
            myFormLibrary.myFinancialTablesForm = Nothing
            myFormLibrary.FRTActiveForm = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub FinancialTablesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        ' Associates this Form with the Active Form
        ' Adds Financial Table Bulder to the Collection of Forms
        ' Populates the combo boxes and sets up the help file
        '
        Try
            ' Adds this Form to the Form Library
            myFormLibrary.myFinancialTablesForm = Me

            ' Load sets these entries and FormClosed clears them, so the two places must stay
            ' paired.
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me
            Me.Icon = My.Resources.CymeTix


            ' Populates the combo boxes
            Initialize()
            '
            '     Sets the help file for this form
            '
            Me.HelpProvider1.HelpNamespace = StartUpModule.sProgramDir & "\" & StartUpModule.myHelpFile
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            Me.HelpProvider1.SetHelpKeyword(Me, "financialtablebuilder.html")

            ' Retrieves the Form Style From the Settings File
            KryptonManager1.GlobalPaletteMode = My.Settings.FormAppearance

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End Try

    End Sub
    ''' *******************
    Private Sub FillDefaultValues()
        '
        ' Populates the number of columns combo box with the
        ' number of columns that fit on the usable width of the page
        '
        Dim myPgWidth As Double
        Dim myleftMargin As Double
        Dim myRightMargin As Double
        Dim myFinPageWidth As Double
        Dim myPageText As Integer
        Dim myPageInt As Integer
        ' Calculate number of tabs on a page at default settings
        Try

            myPgWidth = myapp.Selection.PageSetup.PageWidth

            myleftMargin = myapp.Selection.PageSetup.LeftMargin
          
            myRightMargin = myapp.Selection.PageSetup.RightMargin
            myFinPageWidth = myPgWidth - myleftMargin - myRightMargin

            ' calculation for the number of available column positions
            '  after the first column when 1.5 inch tabs have been added
            myPageInt = ((myFinPageWidth - (2 * 72)) / (1.5 * 36)) - 2

            ' With a 612-point page and 72-point margins, myPageInt is (468 - 144) / 54 - 2 = 4,
            ' giving items 1 to 4. Assigning the Double to an Integer rounds to the nearest whole
            ' number.
            myPageText = 1
            For i As Integer = 1 To myPageInt

                myPageText = i
                ' Str puts a leading space before positive numbers, so the items read " 1", " 2"
                ' and so on. Convert.ToSingle accepts the leading space later.
                Dim myPageleftMarg As String = Str(myPageText)
                Me.NoColsComboBox.Items.Add(myPageleftMarg)

            Next
            ' Selecting Items(1) needs at least two entries, which means myPageInt must be 2 or
            ' more. Otherwise the index throws and the catch below reports it.
            Me.NoColsComboBox.SelectedItem = Me.NoColsComboBox.Items(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ' *********************
    Private Sub DoCommand()
        ' Build a Financial Table based on values input by the user
        Try
            Dim myError As String
            Dim myStyle As String
            ' Building is refused while the cursor is inside a table, and the form stays open for
            ' another try.
            If myapp.Selection.Information(Word.WdInformation.wdWithInTable) Then
                myError = "Your selection is within a table." + Chr(13) +
                "Please make a selection outside a table" + Chr(13) +
                "and try again."
                myStyle = "Invalid Selection"
                MessageBox.Show(myError, myStyle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' IsNumeric must pass first, because the comparison with 60 below converts the text to
            ' a number. On any rejection the row count is reset to 5 and the form stays open.
            If Not IsNumeric(NoRowsTextBox.Text) Then
                myError = "The input for number of rows is invalid." + Chr(13) +
                "Please input a numeric value."
                myStyle = "Invalid Character"
                MessageBox.Show(myError, myStyle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                NoRowsTextBox.Text = "5"
                Exit Sub
            End If

            If NoRowsTextBox.Text > 60 Then

                myError = "The maximum number of rows is 60." + Chr(13) +
                   "Please change to a lower number"
                myStyle = "Too Many Rows"
                MessageBox.Show(myError, myStyle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                NoRowsTextBox.Text = "5"
                Exit Sub

            End If

            Dim myfontname1 As String
            Dim myfontsizeinput As String
            Dim myspaceinput As String
            Dim mynumColsInput As String
            Dim myRowsInput As String
            Dim myTableSel As String
            Dim mydecimalinput As String

            
            myTableSel = CStr(Me.TableWidthComboBox.SelectedItem)
            myRowsInput = Me.NoRowsTextBox.Text

            mynumColsInput = CStr(Me.NoColsComboBox.SelectedItem)
            myspaceinput = CStr(Me.SpaceComboBox.SelectedItem)
            myfontname1 = CStr(Me.FontComboBox.SelectedItem)
            myfontsizeinput = CStr(Me.FontSizeComboBox.SelectedItem)
            mydecimalinput = CStr(Me.DecimalComboBox1.SelectedItem)

            ' CStr of an unselected item gives Nothing, so each value falls back to the text shown
            ' in its box.
            If myTableSel Is Nothing Then
                myTableSel = Me.TableWidthComboBox.Text
            End If
            If mynumColsInput Is Nothing Then
                mynumColsInput = Me.NoColsComboBox.Text
            End If
            If myspaceinput Is Nothing Then
                myspaceinput = Me.SpaceComboBox.Text
            End If
            If myfontname1 Is Nothing Then
                myfontname1 = Me.FontComboBox.Text
            End If
            If myfontsizeinput Is Nothing Then
                myfontsizeinput = Me.FontSizeComboBox.Text
            End If
            If mydecimalinput Is Nothing Then
                mydecimalinput = Me.DecimalComboBox1.Text
            End If

            FinancialTables2(myTableSel, myRowsInput, mynumColsInput, myspaceinput, myfontname1, myfontsizeinput, mydecimalinput)

            ' The cursor is left in the first cell of the new table.
            myapp.Selection.Cells(1).Range.InsertAfter(" ")
            myapp.Selection.Text = ""

            ' removes the From after input is deemed valid
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' ***************************
    Private Sub initializeWidthComboBox()
        '
        ' Resets the text of the number of columns combo box
        '           then populates the cols combo box with values
        ' based on the selected table width
        '
        Dim myRowtabs As Integer
        Dim myNumCombo As Integer

        Try
            ' calculating max tabs for each combo
            If TableWidthComboBox.Text = "Width of Page" Then
                ' for full page tab is equal full width page
                myNumCombo = mypgwidth
            ElseIf TableWidthComboBox.Text = "3/4 Width of Page" Then
                ' Adding 0.3 before Int rounds up only fractions of 0.7 or more. For mypgwidth =
                ' 5, 3.75 gives 4 and 2.5 gives 2.
                myNumCombo = Int(((mypgwidth * 0.75) + 0.3))
            Else
                myNumCombo = Int(((mypgwidth * 0.5) + 0.3))
            End If
            ' clear combo
            NoColsCombobox.Text = ""

            For i As Integer = 1 To myNumCombo

                myRowtabs = Str(i)
                NoColsComboBox.Items.Add(myRowtabs)

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ' *************************************
    Private Sub Initialize()
        ' Initializes combo boxes for and populates them
        Try
            ' Initialize the Financial Table Builder
            FillDefaultValues()

            ' FinancialTables1a and initializeWidthComboBox compare these exact strings. Any other
            ' text is treated as half width.
            With Me.TableWidthComboBox.Items
                .Add("Width of Page")
                .Add("3/4 Width of Page")
                .Add("1/2 Width of Page")
            End With
            TableWidthComboBox.SelectedItem = TableWidthComboBox.Items(0)

            'set up the SpaceComboBox values
            With Me.SpaceComboBox.Items
                ' Only 0, 1 and 2 are handled when the columns are laid out. 2 has its own branch,
                ' and every other non-zero value is laid out as one spacer.
                .Add("0")
                .Add("1")
                .Add("2")
            End With
            SpaceComboBox.SelectedItem = SpaceComboBox.Items(0)

            'set up the FontComboBox values
            With Me.FontComboBox.Items
                ' "Default" is compared literally before the font name or size is applied, so it
                ' must match in both places.
                .Add("Default")
                .Add("Arial")
                .Add("Cambria")
                .Add("Century")
                .Add("Century Schoolbook")
                .Add("Comic Sans")
                .Add("Courier New")
                .Add("Georgia")
                .Add("Tahoma")
                .Add("Times New Roman")
                .Add("Verdana")

            End With
            FontComboBox.SelectedItem = FontComboBox.Items(0)

            'set up the FontSizeComboBox values
            With Me.FontSizeComboBox.Items
                .Add("Default")
                .Add("8")
                .Add("9")
                .Add("10")
                .Add("11")
                .Add("12")
            End With
            FontSizeComboBox.SelectedItem = FontSizeComboBox.Items(0)

            'set up the DecimalComboBox1 values
            With Me.DecimalComboBox1.Items
                ' "None" is not matched in DecimalTabAdjust and falls into the branch for no
                ' decimal places.
                .Add("None")
                .Add("1")
                .Add("2")
                .Add("3")
            End With
            DecimalComboBox1.SelectedItem = DecimalComboBox1.Items(0)

            '
            '     Sets the help file for this form
            '
            Me.HelpProvider1.HelpNamespace = StartUpModule.sProgramDir & "\" & StartUpModule.myHelpFile

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ' ****************************************************
    Private Sub FinancialTables2(ByVal myTableWidth As String,
                                   ByVal myNoRows As String,
                                   ByVal myNumCols As String,
                                   ByVal myspace As String,
                                   ByVal myfontname As String,
                                   ByVal myFontSize As String,
                                   ByVal myDecimals As String)
        Try
            ' building table after the input parameters are validated
            Me.mytabwidth = myTableWidth
            ' Fields are reused by position: myFntSz holds the row count, myfontsize the font
            ' name, mydecimal the font size and mydecimals the decimal places. FinancialTables2
            ' and DecimalTabAdjust read them with these meanings.
            Me.myFntSz = Convert.ToSingle(myNoRows)
            ' Convert.ToSingle throws on empty or non-numeric text. The catch below shows the
            ' message and no table is built.
            Me.mynumcols = Convert.ToSingle(myNumCols)
            Me.mysp = Convert.ToSingle(myspace)
            Me.myfontsize = myfontname
            Me.mydecimal = myFontSize
            Me.mydecimals = myDecimals

            FinancialTables1()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    ' ***************************************************
    Private Sub FinancialTables1()
        '
        Dim myPgOrientation As String
        Dim myPageWidth As Double
        Dim myleftMargin, myRightMargin As Double
        Dim myFinPageWidth As Double
        Try

            ' Gets page orientation

            If myapp.Selection.Sections(1).PageSetup.Orientation = Word.WdOrientation.wdOrientPortrait Then
                myPgOrientation = "Portrait"
            Else
                myPgOrientation = "Landscape"
            End If
            ' Gets page width
            myPageWidth = myapp.Selection.PageSetup.PageWidth
            ' Gets left and right margins and determines the usable width
            ' across the document
            myleftMargin = myapp.Selection.PageSetup.LeftMargin
            myRightMargin = myapp.Selection.PageSetup.RightMargin
            ' calculate page width minus margins
            myFinPageWidth = myPageWidth - myleftMargin - myRightMargin

            FinancialTables1a(myFinPageWidth)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    ' ******************************************************
    Private Sub FinancialTables1a(ByVal maxpage As Double)
        '
        Dim upage As Double
        Dim myNoCols As Integer
        Dim myfirstColMeasure As Single
        Dim sfWIDTH As Single
        Dim myPercentPg As Double
        Dim space1 As Single
        Dim space2 As Double
        Dim myColWidth As Double


        Try
            ' determines width of table based on inputs
            ' sets sfWIDTH to the remaining width which
            '  will be divided by the number of columns in the table
            '
            If mytabwidth = "Width of Page" Then
                myPercentPg = 1
            ElseIf mytabwidth = "3/4 Width of Page" Then
                myPercentPg = 0.75
            Else
                myPercentPg = 0.5
            End If
            ' sets wdth of first column
            sfWIDTH = 2 * 72
            ' calculating space to be taken up by the space column
            ' based on the amount of space selected
            If mysp > 0 Then
                ' Each spacer column is 7 points wide. space2 multiplied by mysp is the spacer
                ' width that goes with every numeric column.
                space1 = mynumcols * mysp
                space2 = 7
            Else
                space1 = 0
                space2 = 0
            End If
            ' Setting column width 1" wider to take into account
            ' the decimal tab adjustment
            myfirstColMeasure = 1 + space1 + mynumcols
            ' Space2 is the amount of space added to the overall
            '  table with each column representing 1 inch
            ' Finding max col size limits additional room to allow for moving
            ' the decimal tabs - which will widen the column


            myNoCols = (maxpage - sfWIDTH) * (myPercentPg) / mynumcols
            ' myNoCols is an Integer, so the Double share per column is rounded, not truncated.
            ' With 468 usable points at full width and 4 columns, (468 - 144) / 4 = 81, which
            ' gives 81 with no spacers. With mysp = 1 each step also needs room for a 7-point
            ' spacer, so 81 fails 88 and the width drops to 72. At 3/4 width, 60.75 rounds to 61
            ' and gives 60.
            If myNoCols >= (90 + (space2 * mysp)) Then
                myColWidth = 90
            ElseIf myNoCols >= (81 + (space2 * mysp)) Then
                myColWidth = 81
            ElseIf myNoCols >= (72 + (space2 * mysp)) Then
                myColWidth = 72
            ElseIf myNoCols >= (66 + (space2 * mysp)) Then
                myColWidth = 66
            ElseIf myNoCols >= (60 + (space2 * mysp)) Then
                myColWidth = 60
            ElseIf myNoCols >= (54 + (space2 * mysp)) Then
                myColWidth = 54
            ElseIf myNoCols >= (48 + (space2 * mysp)) Then
                myColWidth = 48
            ElseIf myNoCols >= (42 + (space2 * mysp)) Then
                myColWidth = 42
            Else
                myColWidth = 36
            End If

            ' width of the table - discard the float by truncating
            maxpage = Int(maxpage * myPercentPg)
            ' uPage determines the size of the first column
            upage = maxpage - ((myColWidth + (space2 * mysp)) * mynumcols)
            ' The Double and Single arguments resolve to the six-parameter FinancialTables2
            ' overload, not the string one. upage is whatever width is left for the first column.
            ' For 468 points, mysp = 1 and 4 columns, that is 468 - (72 + 7) * 4 = 152, so all
            ' columns sum exactly to the table width.
            FinancialTables2(maxpage, upage, myColWidth, space2, mynumcols, myPercentPg)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    ' *************************************************************************
    Private Sub FinancialTables2(ByVal myPageBreak As Double, ByVal myCol1 As Double,
                                 ByVal mySize As Double, ByVal myadd As Double,
                                 ByVal myColCount As Single, ByVal myPercentPg As Double)
        '
        Dim mytabradj As Integer
        Dim mysel As Word.Range
        Dim myTable As Word.Table
        Dim mycols, mytblcount As Integer
        
        Try
            ' ' lay out the table
            ' ' HasAutoFormat is set to False to enable the programming of
            ' ' Word's table functions to have maximum flexibility
            '

            If myadd = 0 Then
                ' Without spacers there is one label column plus one column per numeric column.
                ' With spacers, each numeric column also gets mysp narrow columns. For 4 numeric
                ' columns that gives 5, 9 (mysp = 1) or 13 (mysp = 2).
                mycols = CInt(myColCount + 1)
            Else
                mycols = CInt(myColCount * mysp + myColCount + 1)
            End If

            ' This setting applies to the whole window view, not just the new table.
            myapp.ActiveWindow.View.TableGridlines = True

            mysel = myapp.Selection.Range

            ' myFntSz holds the row count set in the string overload of FinancialTables2.
            myTable = myapp.ActiveDocument.Tables.Add(mysel, CInt(myFntSz), mycols)
            mytblcount = 2
            ' set up table width and column format
            With myTable
                ' All widths are set in points. The table gets the truncated page share and column
                ' 1 gets the leftover upage.
                .PreferredWidthType = Word.WdPreferredWidthType.wdPreferredWidthPoints
                .PreferredWidth = CSng(myPageBreak)
                .Range.Columns.PreferredWidthType = Word.WdPreferredWidthType.wdPreferredWidthPoints
                .Range.Columns(1).PreferredWidth = CSng(myCol1)

                If myadd = 0 Then
                    For mytblcount = 2 To CInt(myColCount + 1)
                        .Range.Columns(mytblcount).PreferredWidth = CSng(mySize)
                    Next
                Else
                    ' The body advances mytblcount itself, so each pass sets one group of spacer
                    ' columns and the numeric column after it, and Next lands on the first spacer
                    ' of the next group. With 4 numeric columns and mysp = 1 the passes start at
                    ' 2, 4, 6 and 8 and end on column 9. With mysp = 2 they start at 2, 5, 8 and
                    ' 11 and end on column 13.
                    For mytblcount = 2 To mycols - 1

                        If mysp = 2 Then
                            .Range.Columns(mytblcount).PreferredWidth = CSng(myadd)
                            mytblcount = mytblcount + 1
                            .Range.Columns(mytblcount).PreferredWidth = CSng(myadd)
                            mytblcount = mytblcount + 1
                            .Range.Columns(mytblcount).PreferredWidth = CSng(mySize)
                        Else
                            .Range.Columns(mytblcount).PreferredWidth = CSng(myadd)
                            mytblcount = mytblcount + 1
                            .Range.Columns(mytblcount).PreferredWidth = CSng(mySize)
                        End If

                    Next
                End If
            End With
            ' Selecting the whole table makes the paragraph and font settings below apply to every
            ' cell.
            myTable.Select()
            ' sets up the default format for the Financial table'
            With myapp.Selection.ParagraphFormat
                .LeftIndent = myapp.InchesToPoints(0)
                .RightIndent = myapp.InchesToPoints(0)
                .SpaceBefore = 0
                .SpaceBeforeAuto = 0
                .SpaceAfter = 0
                .SpaceAfterAuto = 0
                .LineSpacingRule = Word.WdLineSpacing.wdLineSpaceSingle
                .Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
                .WidowControl = True
                .KeepWithNext = 0
                .KeepTogether = 0
                .PageBreakBefore = 0
                .NoLineNumber = 0
                .Hyphenation = True
                .FirstLineIndent = myapp.InchesToPoints(0)
                .OutlineLevel = Word.WdOutlineLevel.wdOutlineLevelBodyText
                .CharacterUnitLeftIndent = 0
                .CharacterUnitRightIndent = 0
                .CharacterUnitFirstLineIndent = 0
                .LineUnitBefore = 0
                .LineUnitAfter = 0
            End With
            ' '' uses the font entered by the user unless
            ' '' 'Default' is selected as the font or the font size
            If myfontsize <> "Default" Then
                myapp.Selection.Font.Name = myfontsize
            End If
            If mydecimal <> "Default" Then
                myapp.Selection.Font.Size = Convert.ToSingle(mydecimal)
            End If

           
            ' Set up decimal tab for numeric columns
            DecimalTabAdjust()

            ' Adjusting the decimal tab for choice of 2 and
            ' fixed width, the number of decimads in the
            ' first column and the size of the columns

            If mySize - mytabsz < 10 Then
                ' The tab stop sits at the column width minus mytabsz, measured from the cell's
                ' left edge, and never closer than 10 points. With a 72-point column, 10-point
                ' text and 2 decimals, the tab is at 72 - 36 = 36.
                mytabradj = 10
            Else
                mytabradj = CInt(mySize - mytabsz)
            End If

            If myadd = 0 Then
                For mytblcount = 2 To CInt(myColCount + 1)
                    myTable.Columns(mytblcount).Select()
                    myapp.Selection.ParagraphFormat.TabStops.Add(CSng(mytabradj), Word.WdTabAlignment.wdAlignTabDecimal,
                                       Word.WdTabLeader.wdTabLeaderSpaces)
                Next
            Else
                ' The manual step skips the spacer columns, so decimal tabs go only on numeric
                ' columns. With mysp = 1 these are 3, 5, 7 and 9, and with mysp = 2 they are 4, 7,
                ' 10 and 13. The first column and the spacers get no tab.
                For mytblcount = 2 To mycols - 1

                    If mysp = 2 Then
                        mytblcount = mytblcount + 2
                        myTable.Columns(mytblcount).Select()
                        myapp.Selection.ParagraphFormat.TabStops.Add(CSng(mytabradj), Word.WdTabAlignment.wdAlignTabDecimal,
                                       Word.WdTabLeader.wdTabLeaderSpaces)
                    Else
                        mytblcount = mytblcount + 1
                        myTable.Columns(mytblcount).Select()
                        myapp.Selection.ParagraphFormat.TabStops.Add(CSng(mytabradj), Word.WdTabAlignment.wdAlignTabDecimal,
                                        Word.WdTabLeader.wdTabLeaderSpaces)
                    End If

                Next

            End If

            'move the cursor to the first cell of the table
            myapp.Selection.Tables(1).Range.Cells(1).Select()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    '  ****************************************** 
    Private Sub DecimalTabAdjust()
        ' TabSz is the difference between the default tab which is set to 10 points
        ' and the size set by the decimal space needed by the numeric columns
        ' Needed to adjust the tab 
        ' Added extra space to takeinto account the extra space
        ' needed for the decimal gridiness which is adjusted by the number of columns
        ' when the 2 decimal setting is chosen
        ' Decimal adjustment depends on the font size of the characters
        Dim mySize As Double
        Try
            ' Sets a font size value for the numeric default if the default
            ' font size is chosen
            If Me.mydecimal = "Default" Then
                ' With Default the size is read from the current selection, which is the whole
                ' table. This must therefore run after myTable.Select() and after any chosen size
                ' is applied.
                mySize = myapp.Selection.Font.Size
            Else
                mySize = Convert.ToDouble(mydecimal)
            End If


            ' Sizes the tabs based on the number of places entered for the decimals
            If mySize < 8.1 Then
                ' The bounds 8.1, 9.1, 10.1 and 11.1 let fractional sizes such as 8.5 fall into
                ' the next row of the table. Any value other than "1", "2" or "3", including
                ' "None", takes the last branch.
                If mydecimals = "3" Then
                    mytabsz = 36
                ElseIf mydecimals = "2" Then
                    mytabsz = 32
                ElseIf mydecimals = "1" Then
                    mytabsz = 26
                Else
                    mytabsz = 16
                End If
            ElseIf mySize < 9.1 Then
                If mydecimals = "3" Then
                    mytabsz = 38
                ElseIf mydecimals = "2" Then
                    mytabsz = 33
                ElseIf mydecimals = "1" Then
                    mytabsz = 26
                Else
                    mytabsz = 16
                End If
            ElseIf mySize < 10.1 Then
                If mydecimals = "3" Then
                    mytabsz = 40
                ElseIf mydecimals = "2" Then
                    mytabsz = 36
                ElseIf mydecimals = "1" Then
                    mytabsz = 28
                Else
                    mytabsz = 16
                End If
            ElseIf mySize < 11.1 Then
                If mydecimals = "3" Then
                    mytabsz = 46
                ElseIf mydecimals = "2" Then
                    mytabsz = 39
                ElseIf mydecimals = "1" Then
                    mytabsz = 32
                Else
                    mytabsz = 18
                End If
            Else
                If mydecimals = "3" Then
                    mytabsz = 48
                ElseIf mydecimals = "2" Then
                    mytabsz = 41
                ElseIf mydecimals = "1" Then
                    mytabsz = 34
                Else
                    mytabsz = 18
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    
    
    ' ****************************************
    Private Sub HelpLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        ' Show the Help File
        Try
            Help.ShowHelp(Me, StartUpModule.sProgramDir & "\" & StartUpModule.myHelpFile, HelpNavigator.Topic, "financialtablebuilder.html")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ' ***************************************
    Private Sub BuildTableButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuildTableButton.Click
        ' Choose fonts and build Financial Table
        Try
            DoCommand()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
End Class
