' Builds a spreadsheet-style table for financial figures at the Word cursor: a wide first column
' for descriptions, then number columns that carry decimal tab stops, each optionally preceded by
' one or two narrow 7-point columns. Loading fills the option combo boxes, with the column count
' derived from the usable page width, and registers the form in myFormLibrary; closing clears that
' registration. The build button runs createtable, which validates the input and hands the choices
' to Build_MyFinancialTable. That method stores them in the userform_ fields, and the chain
' Get_SectWidth_Marg, Get_Table_Width and Build_Table_and_Formatting then measures the page, sizes
' the columns, and inserts and formats the table. Desc_Textsize must run after the font size is
' applied, because it reads the selection's size and sets TextSize, which positions the decimal
' tabs.
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Office.Interop

Partial Public Class FinancialTablesForm

    ''' <summary>
    ''' Column ceiling that setupcols scales by the chosen table width.
    ''' </summary>
    Dim NoCols As Integer
    ''' <summary>
    ''' Word instance of the add-in, captured when the form is constructed; every document read and
    ''' edit here goes through its Selection.
    ''' </summary>
    Dim mywordapp As Word.Application = AddInAccessor.GetAddIn.Application
    ''' <summary>
    ''' Points reserved to the right of each decimal tab, set by Desc_Textsize from the font size
    ''' and decimal places and read when the tab stops are placed.
    ''' </summary>
    Dim TextSize As Double
    ''' <summary>
    ''' Copies of the user's choices, written once per build by Build_MyFinancialTable and read by
    ''' the sizing and formatting steps that follow it.
    ''' </summary>
    Dim userform_tablewidth As String
    Dim userform_tablefont As String
    Dim userform_fontsize As String
    Dim userform_decimalplaces As String
    Dim userform_numrows As Single
    Dim userform_numcols As Single            'all the number columns
    ''' <summary>
    ''' Holds the Spacing combo value (0, 1 or 2), used as the number of narrow 7-point columns
    ''' placed before each number column.
    ''' </summary>
    Dim userform_decimalwidth As Single
    ''' <summary>
    ''' Undoes the registration made in FormLoadHandler so that myFormLibrary no longer points at a
    ''' closed form.
    ''' </summary>
    Private Sub FormClosedHandler(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            MenuAction._reuseOpenForms = False
            myFormLibrary.myFinancialTablesForm = Nothing
            myFormLibrary.FRTActiveForm = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Registers this instance in myFormLibrary before filling the controls, then wires the help
    ''' topic and applies the saved Krypton palette.
    ''' </summary>
    Private Sub FormLoadHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            myFormLibrary.myFinancialTablesForm = Me
            MenuAction._reuseOpenForms = True
            myFormLibrary.FRTActiveForm = Me
            Me.Icon = Resources2.GetIcon
            SetupLayout()
            HelpProvider1.HelpNamespace = LicenseModule.InstallPath & "Help" & LicenseModule.KeyPath
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            HelpProvider1.SetHelpKeyword(Me, "Build Spreadsheet Type Table")
            KryptonManager1.GlobalPaletteMode = SettingsAccess.GetSettings.FormAppearance
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub HelpLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpLabel.Click
        Try
            Help.ShowHelp(Me, LicenseModule.InstallPath & "Help" & LicenseModule.KeyPath, HelpNavigator.Topic, "Build Spreadsheet Type Table")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuildTableButton.Click
        Try
            createtable()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the cursor position and row count, gathers the option values and starts the build; on
    ''' a failed check it shows a message and returns with the form still open.
    ''' </summary>
    Private Sub createtable()
        Try
            Dim user_NumberRows As String
            Dim user_NumberColumns As String
            Dim user_Cell_LineSpacing As String
            Dim user_Tablewidth As String
            Dim user_decimal As String
            Dim user_FontSize As String
            Dim user_Font As String

            '------------------Error checking-----------------------------
            'make sure the cursor is not inside a table
            If mywordapp.Selection.Information(Word.WdInformation.wdWithInTable) Then
                ' Building inside an existing table would place the new table within it, so the
                ' user must move out first.
                Dim mystring13 As String = "Please move the cursor outside of the table before building a new table."
                Dim mytitle13 As String = "Table Error"
                MessageBox.Show(mystring13, mytitle13, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'make sure the # of rows is a number
            If IsNumeric(Me.NoRowsTextBox.Text) = False Then
                Dim mystring As String = "Number of Rows must be a number."
                Dim mytitle2 As String = "Number Error"
                MessageBox.Show(mystring, mytitle2, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Resetting to "Default" means IsNumeric rejects the box again on the next click
                ' until the user types a number.
                Me.NoRowsTextBox.Text = "Default"
                Exit Sub
            End If

            'check the number of rows is not more than 60
            If Me.NoRowsTextBox.Text > 60 Then
                ' The text is compared as a number because it already passed IsNumeric; for
                ' example "61" is rejected while "60" is allowed.
                Dim mystring As String = " There is a maximum of 60 Rows."
                Dim mytitle2 As String = "Number Error"
                MessageBox.Show(mystring, mytitle2, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.NoRowsTextBox.Text = "Default"
                Exit Sub
            End If

            '-------------make sure the values from the Combo boxes are good-----
            user_Tablewidth = CStr(Me.TableWidthComboBox.SelectedItem)

            ' The row count is passed on as text and converted to Single in
            ' Build_MyFinancialTable.
            user_NumberRows = NoRowsTextBox.Text

            user_NumberColumns = CStr(Me.NoColsComboBox.SelectedItem)
            user_Cell_LineSpacing = CStr(Me.SpaceComboBox.SelectedItem)
            user_Font = CStr(Me.FontComboBox.SelectedItem)
            user_FontSize = CStr(Me.FontSizeComboBox.SelectedItem)
            user_decimal = CStr(Me.DecimalComboBox1.SelectedItem)

            ' The combo boxes accept typed text, so when nothing from the list is selected the
            ' typed value is used instead; each check below follows this rule.
            If user_Tablewidth Is Nothing Then
                user_Tablewidth = TableWidthComboBox.Text
            End If

            If user_NumberColumns Is Nothing Then
                user_NumberColumns = NoColsComboBox.Text
            End If

            If user_Cell_LineSpacing Is Nothing Then
                user_Cell_LineSpacing = SpaceComboBox.Text
            End If

            If user_Font Is Nothing Then
                user_Font = FontComboBox.Text
            End If

            If user_FontSize Is Nothing Then
                user_FontSize = FontSizeComboBox.Text
            End If

            If user_decimal Is Nothing Then
                user_decimal = DecimalComboBox1.Text
            End If

            ' The spacing choice goes into the cell-spacing parameter, which
            ' Build_MyFinancialTable turns into the count of narrow columns per number column.
            Build_MyFinancialTable(user_Tablewidth, user_NumberRows, user_NumberColumns, user_Cell_LineSpacing, user_Font, user_FontSize, user_decimal)

            ' Exceptions in the build chain are reported by the method that raised them and do not
            ' reach this Try, so these last steps and Me.Close run even after such a report. The
            ' build ends with the table's first cell selected, which is where the Description
            ' label and paragraph mark are placed.
            mywordapp.Selection.Cells(1).Range.InsertAfter("Description" & Chr(13))
            mywordapp.Selection.Text = String.Empty
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Offers the column counts that fit the usable width, holding back two inches for the
    ''' description column and allowing 54 points per number column, less two. For a 612-point page
    ''' with 72-point margins, (468 - 144) / 54 - 2 = 4, so the list runs from 1 to 4.
    ''' </summary>
    Private Sub FillColumnsComboBox()
        Dim leftmargin As Double
        Dim maxcols As Integer
        Dim pagewidth As Double
        Dim rightmargin As Double
        Dim entire_width As Double
        Dim i As Integer
        Dim colStr As String
        Try
            pagewidth = mywordapp.Selection.PageSetup.PageWidth
            leftmargin = mywordapp.Selection.PageSetup.LeftMargin
            rightmargin = mywordapp.Selection.PageSetup.RightMargin
            entire_width = pagewidth - leftmargin - rightmargin
            maxcols = CInt((entire_width - 144) / 54 - 2)

            'assign a value to each of the number columns 
            For i = 1 To maxcols
                ' Str gives positive numbers a leading space, so the items read " 1", " 2";
                ' Convert.ToSingle later accepts that space.
                colStr = Str(i)
                With NoColsComboBox.Items
                    .Add(colStr)
                End With
            Next
            ' Defaults to the second entry, two columns; if fewer than two columns fit, the index
            ' is out of range and the Catch reports it.
            NoColsComboBox.SelectedItem = NoColsComboBox.Items(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds column counts scaled by the width choice: all of NoCols for "1", 75 percent for "2" and
    ''' 50 percent otherwise, with 0.3 added before truncating. With NoCols = 4, "2" gives Int(3.3)
    ''' = 3 and "3" gives Int(2.3) = 2.
    ''' </summary>
    Private Sub setupcols()
        Dim colmax As Integer
        Dim i As Integer
        Dim endStr As Integer
        Try
            If Me.TableWidthComboBox.Text = "1" Then
                colmax = NoCols
            ElseIf TableWidthComboBox.Text = "2" Then
                colmax = Int(((NoCols * 0.75) + 0.3))
            Else : colmax = Int(((NoCols * 0.5) + 0.3))
            End If

            NoColsComboBox.Text = String.Empty
            'assign a value to each of the number columns 
            For i = 1 To colmax
                ' Unlike FillColumnsComboBox, the items added here are integers, not strings with
                ' a leading space.
                endStr = CInt(Str(i))
                With NoColsComboBox.Items
                    .Add(endStr)
                End With
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every option list and selects a default. Every list except the column list starts on
    ''' its first entry, so an unchanged build uses full width, no narrow columns, the document's
    ''' own font and size, and zero decimals.
    ''' </summary>
    Private Sub SetupLayout()
        Try
            FillColumnsComboBox()
            ' Width codes 1, 2 and 3 map to width factors 1, 0.75 and 0.5 in Get_Table_Width.
            With TableWidthComboBox.Items
                .Add("1")
                .Add("2")
                .Add("3")
            End With
            TableWidthComboBox.SelectedItem = TableWidthComboBox.Items.Item(0)
            ' Spacing values become the number of narrow 7-point columns placed before each number
            ' column.
            With SpaceComboBox.Items
                .Add("0")
                .Add("1")
                .Add("2")
            End With
            SpaceComboBox.SelectedItem = SpaceComboBox.Items.Item(0)
            ' The "Default" entries in this list and in the size list are tested by name in
            ' Build_Table_and_Formatting and leave Word's formatting as it is.
            With FontComboBox.Items
                .Add("Default")
                .Add("Arial")
                .Add("Arial Narrow")
                .Add("Book Antiqua")
                .Add("Century Gothic")
                .Add("Courier New")
                .Add("Garamond")
                .Add("Georgia")
                .Add("Times New Roman")
                .Add("Verdana")
                .Add("Tahoma")
            End With
            FontComboBox.SelectedItem = FontComboBox.Items.Item(0)
            With FontSizeComboBox.Items
                .Add("Default")
                .Add("8")
                .Add("9")
                .Add("10")
                .Add("11")
                .Add("12")
            End With
            FontSizeComboBox.SelectedItem = FontSizeComboBox.Items.Item(0)
            ' Decimal places affect only TextSize, the room kept to the right of each decimal tab.
            With DecimalComboBox1.Items
                .Add("0")
                .Add("1")
                .Add("2")
                .Add("3")
            End With
            DecimalComboBox1.SelectedItem = DecimalComboBox1.Items.Item(0)
            HelpProvider1.HelpNamespace = LicenseModule.InstallPath & "Help" & LicenseModule.KeyPath
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region " align & build formula stuff "
    ''' <summary>
    ''' Copies the choices into the form fields that the later steps read, then starts the sizing
    ''' chain. The numeric conversions throw on text that is not a number, and the Catch reports
    ''' this before any table is inserted.
    ''' </summary>
    Private Sub Build_MyFinancialTable(ByVal user_tblwidth As String, ByVal user_numRows As String, ByVal user_numCols As String, ByVal user_cellspacing As String, ByVal user_font As String, ByVal user_fontsize As String, ByVal user_decim As String)
        Try
            userform_tablewidth = user_tblwidth
            userform_numrows = Convert.ToSingle(user_numRows)
            userform_numcols = Convert.ToSingle(user_numCols)
            userform_decimalwidth = Convert.ToSingle(user_cellspacing)
            userform_tablefont = user_font
            userform_fontsize = user_fontsize
            userform_decimalplaces = user_decim
            Get_SectWidth_Marg()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the usable text width as the page width minus the left and right margins of the
    ''' selection's page setup, and passes it to Get_Table_Width.
    ''' </summary>
    Private Sub Get_SectWidth_Marg()
        Try
            Dim orientation As String
            If mywordapp.Selection.Sections(1).PageSetup.Orientation = Word.WdOrientation.wdOrientPortrait Then
                orientation = "Portrait"
            Else : orientation = "Landscape"
            End If

            Dim pagewidth As Double = mywordapp.Selection.PageSetup.PageWidth
            Dim leftmargin As Double = mywordapp.Selection.PageSetup.LeftMargin
            Dim rightmargin As Double = mywordapp.Selection.PageSetup.RightMargin
            Dim entire_width_double As Double = pagewidth - leftmargin - rightmargin

            Call Get_Table_Width(entire_width_double)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the usable width into a description column and equal number columns. The usable width
    ''' less two inches is scaled by the width factor and divided by the number-column count. That
    ''' share picks the number-column width from the steps 90, 81, 72, 66, 60, 54, 48, 42 or 36
    ''' points, each threshold raised by 7 points per narrow column.
    ''' </summary>
    Private Sub Get_Table_Width(ByVal pagewidth2 As Double)
        Try
            Dim tablewidth_dbl As Double
            Dim Num_Cols As Integer
            Dim tabletextsizefactor As Double
            If userform_tablewidth = "1" Then
                tabletextsizefactor = 1
            ElseIf userform_tablewidth = "2" Then
                tabletextsizefactor = 0.75
            Else : tabletextsizefactor = 0.5
            End If

            Dim column_factor As Single = 144   '2 inches
            Dim decimal_width As Single
            Dim decimal_factor As Double

            ' A spacing of 0 turns the narrow columns off entirely; otherwise each narrow column
            ' is 7 points wide, and decimal_factor doubles as that width when it is passed on.
            If userform_decimalwidth > 0 Then
                decimal_width = userform_numcols * userform_decimalwidth
                decimal_factor = 7
            Else
                decimal_width = 0
                decimal_factor = 0
            End If
            Dim other_width As Single = 1 + decimal_width + userform_numcols

            ' Example: 468 usable points, width code 1, two number columns and no narrow columns
            ' give CInt(324 * 1 / 2) = 162, so font_num is 90.
            Num_Cols = CInt((pagewidth2 - column_factor) * tabletextsizefactor / userform_numcols)

            Dim font_num As Double
            If Num_Cols >= (90 + decimal_factor * userform_decimalwidth) Then
                font_num = 90
            ElseIf Num_Cols >= (81 + decimal_factor * userform_decimalwidth) Then
                font_num = 81
            ElseIf Num_Cols >= (72 + decimal_factor * userform_decimalwidth) Then
                font_num = 72
            ElseIf Num_Cols >= (66 + decimal_factor * userform_decimalwidth) Then
                font_num = 66
            ElseIf Num_Cols >= (60 + decimal_factor * userform_decimalwidth) Then
                font_num = 60
            ElseIf Num_Cols >= (54 + decimal_factor * userform_decimalwidth) Then
                font_num = 54
            ElseIf Num_Cols >= (48 + decimal_factor * userform_decimalwidth) Then
                font_num = 48
            ElseIf Num_Cols >= (42 + decimal_factor * userform_decimalwidth) Then
                font_num = 42
            Else : font_num = 36
            End If
            ' The whole table is scaled by the width factor, and the description column takes
            ' whatever the number columns and their narrow columns leave. In the example above it
            ' gets 468 - 90 * 2 = 288, or 468 - (90 + 7) * 2 = 274 with one narrow column.
            pagewidth2 = Int(pagewidth2 * tabletextsizefactor)
            tablewidth_dbl = pagewidth2 - ((font_num + decimal_factor * userform_decimalwidth) * userform_numcols)

            Build_Table_and_Formatting(pagewidth2, tablewidth_dbl, font_num, decimal_factor, userform_numcols, tabletextsizefactor)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the table at the selection and applies the widths from Get_Table_Width: col1width
    ''' for the description column, col2width for each number column and decimal_factr for each
    ''' narrow column. It then resets paragraph formatting across the table, applies any chosen font
    ''' and size, and adds a decimal tab to each number column.
    ''' </summary>
    Private Sub Build_Table_and_Formatting(ByVal entirewidth As Double, ByVal col1width As Double, ByVal col2width As Double, ByVal decimal_factr As Double, ByVal col_math As Single, ByVal textsizefactor As Double)
        Try
            Dim user_FontNum As Integer
            Dim total_cols As Integer
            ' Each number column brings userform_decimalwidth narrow columns with it, so two
            ' number columns give 3 columns with no narrow ones, 5 with one each and 7 with two
            ' each.
            If decimal_factr = 0 Then
                total_cols = col_math + 1
            Else : total_cols = (col_math * userform_decimalwidth) + col_math + 1
            End If

            mywordapp.ActiveWindow.View.TableGridlines = True

            ' Insert table in current location 
            Dim myRange As Word.Range = mywordapp.Selection.Range
            Dim myTable As Word.Table = _
            mywordapp.ActiveDocument.Tables.Add(myRange, _
            userform_numrows, total_cols)

            ' Format table 
            Dim r As Integer = 2
            With myTable
                ' set preferred width in points 
                .PreferredWidthType = Word.WdPreferredWidthType.wdPreferredWidthPoints
                .PreferredWidth = entirewidth

                '   set width of a column and spacing 
                .Range.Columns.PreferredWidthType = Word.WdPreferredWidthType.wdPreferredWidthPoints
                .Range.Columns(1).PreferredWidth = col1width

                ' After the first column the pattern is the narrow columns, then the number
                ' column. The loop advances r inside its body so each pass handles one group; with
                ' one narrow column and five columns, passes start at r = 2 and r = 4, and the
                ' next start, 6, ends the loop.
                If decimal_factr = 0 Then
                    For r = 2 To col_math + 1
                        .Range.Columns(r).PreferredWidth = col2width
                    Next r
                Else
                    For r = 2 To total_cols - 1
                        If userform_decimalwidth = 2 Then
                            .Range.Columns(r).PreferredWidth = decimal_factr
                            r += 1
                            .Range.Columns(r).PreferredWidth = decimal_factr
                            r += 1
                            .Range.Columns(r).PreferredWidth = col2width
                        Else
                            .Range.Columns(r).PreferredWidth = decimal_factr
                            r += 1
                            .Range.Columns(r).PreferredWidth = col2width
                        End If
                    Next r
                End If
            End With

            'select the whole table and reset the paragraph format
            myTable.Select()
            ' Selecting the table first makes these settings and the font changes below apply to
            ' every cell; Desc_Textsize also reads the size from this selection.
            With mywordapp.Selection.ParagraphFormat
                .LeftIndent = mywordapp.InchesToPoints(0)
                .RightIndent = mywordapp.InchesToPoints(0)
                .SpaceBefore = 0
                .SpaceBeforeAuto = False
                .SpaceAfter = 0
                .SpaceAfterAuto = False
                .LineSpacingRule = Word.WdLineSpacing.wdLineSpaceSingle
                .Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
                .WidowControl = True
                .KeepWithNext = False
                .KeepTogether = False
                .PageBreakBefore = False
                .NoLineNumber = False
                .Hyphenation = True
                .FirstLineIndent = mywordapp.InchesToPoints(0)
                .OutlineLevel = Word.WdOutlineLevel.wdOutlineLevelBodyText
                .CharacterUnitLeftIndent = 0
                .CharacterUnitRightIndent = 0
                .CharacterUnitFirstLineIndent = 0
                .LineUnitBefore = 0
                .LineUnitAfter = 0
            End With

            If userform_tablefont <> "Default" Then
                mywordapp.Selection.Font.Name = userform_tablefont
            End If

            If userform_fontsize <> "Default" Then
                mywordapp.Selection.Font.Size = Convert.ToSingle(userform_fontsize)
            End If

            ' Must follow the font size change above, because with the "Default" size it reads the
            ' size now in effect on the selection.
            Desc_Textsize()

            ' The decimal tab sits TextSize points left of the number column's width, but never
            ' closer than 10 points to the cell's left edge; for a 90-point column at 10 points
            ' with 2 decimals, 90 - 36 = 54.
            If col2width - TextSize < 10 Then
                user_FontNum = 10
            Else
                user_FontNum = CInt(col2width - TextSize)
            End If

            If decimal_factr = 0 Then
                For r = 2 To col_math + 1
                    myTable.Columns(r).Select()
                    mywordapp.Selection.ParagraphFormat.TabStops.Add(user_FontNum, Word.WdTabAlignment.wdAlignTabDecimal, Word.WdTabLeader.wdTabLeaderSpaces)
                Next r
            Else

                ' Here r skips past the narrow columns to the number column that closes each group
                ' before selecting it, so only number columns get the tab; with two narrow columns
                ' and seven columns, the tabs go on columns 4 and 7.
                For r = 2 To total_cols - 1
                    If userform_decimalwidth = 2 Then
                        r += 2
                        myTable.Columns(r).Select()
                        mywordapp.Selection.ParagraphFormat.TabStops.Add(user_FontNum, Word.WdTabAlignment.wdAlignTabDecimal, Word.WdTabLeader.wdTabLeaderSpaces)
                    Else
                        r += 1
                        myTable.Columns(r).Select()
                        mywordapp.Selection.ParagraphFormat.TabStops.Add(user_FontNum, Word.WdTabAlignment.wdAlignTabDecimal, Word.WdTabLeader.wdTabLeaderSpaces)
                    End If
                Next r
            End If
            ' Leaves the cursor in the first cell, which createtable relies on for the Description
            ' label.
            mywordapp.Selection.Tables(1).Range.Cells(1).Select()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets TextSize from a table keyed by font size, in bands of up to 8, 9, 10 and 11 points and
    ''' above, and by decimal places; more decimals or a larger size reserve more points. Any
    ''' decimal value other than 1, 2 or 3 takes the zero-decimal entry.
    ''' </summary>
    Private Sub Desc_Textsize()
        Try
            Dim new_texthight As Double
            If userform_fontsize = "Default" Then
                ' With the "Default" size, the size in effect on the table selection is used.
                new_texthight = mywordapp.Selection.Font.Size
            Else
                new_texthight = Convert.ToDouble(userform_fontsize)
            End If
            'calc the text width
            If new_texthight < 8.1 Then
                ' Upper bounds of 8.1, 9.1 and so on keep whole sizes such as 8 in their own band,
                ' while a 10.5-point size falls in the 11 band.
                If userform_decimalplaces = "3" Then
                    TextSize = 36
                ElseIf userform_decimalplaces = "2" Then
                    TextSize = 32
                ElseIf userform_decimalplaces = "1" Then
                    TextSize = 26
                Else
                    TextSize = 16
                End If
            ElseIf new_texthight < 9.1 Then
                If userform_decimalplaces = "3" Then
                    TextSize = 38
                ElseIf userform_decimalplaces = "2" Then
                    TextSize = 33
                ElseIf userform_decimalplaces = "1" Then
                    TextSize = 26
                Else
                    TextSize = 16
                End If
            ElseIf new_texthight < 10.1 Then
                If userform_decimalplaces = "3" Then
                    TextSize = 40
                ElseIf userform_decimalplaces = "2" Then
                    TextSize = 36
                ElseIf userform_decimalplaces = "1" Then
                    TextSize = 28
                Else
                    TextSize = 16
                End If
            ElseIf new_texthight < 11.1 Then
                If userform_decimalplaces = "3" Then
                    TextSize = 46
                ElseIf userform_decimalplaces = "2" Then
                    TextSize = 39
                ElseIf userform_decimalplaces = "1" Then
                    TextSize = 32
                Else
                    TextSize = 18
                End If
            Else
                If userform_decimalplaces = "3" Then
                    TextSize = 48
                ElseIf userform_decimalplaces = "2" Then
                    TextSize = 41
                ElseIf userform_decimalplaces = "1" Then
                    TextSize = 34
                Else
                    TextSize = 18
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
