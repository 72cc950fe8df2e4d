Imports Xunit

''' <summary>The Formula Builder, the Formula Viewer and Table Link, driven from the ribbon.</summary>
Public Class FormulaToolTests
    ''' <summary>
    ''' Four rows by three columns, addressed A to C and 1 to 4: B2 = 1,200, C2 = 1,500, B3 = 300,
    ''' C3 = 450, and the Net row B4:C4 is left empty to receive results. The last line lies outside
    ''' the table.
    ''' </summary>
    Private Const Numbers As String =
        "Item|Q1|Q2" & vbLf &
        "Sales|1,200|1,500" & vbLf &
        "Costs|300|450" & vbLf &
        "Net||" & vbLf &
        "After the table."

    <Fact>
    Public Sub FormulaBuilder_BuildsInsertsAndReadsBackAFormula()
        Dim doc = Open(Numbers)
        ' Selecting B2 through B3 gives the range that SUM wraps.
        Run(Sub() Sel().SelectCells(doc.Tables(1), 2, 2, 3, 2))
        Click("wdFormBuild")
        Dim form = OpenForm("FormulaBuilderForm")
        ChooseFunction(form, "SUM")
        Press(form, "subtractButton")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 3, 3))
        Press(form, "AddCellRefButton")
        ' Worked value: 1,200 + 300 = 1,500, minus C3's 450, gives the 1,050 asserted below.
        Assert.Equal("=SUM(B2:B3)-C3", Formula(form))
        ChooseMenuItem(form, "NumFormatComboBox1", "Currency $")
        ChooseMenuItem(form, "DecimalsComboBox", "2")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 4, 2))
        Press(form, "EnterButton")
        ' Currency with 2 decimals yields the picture $#,##0.00;($#,##0.00), where the part after
        ' the semicolon shows negatives in parentheses.
        Assert.Equal("=SUM(B2:B3)-C3 \# ""$#,##0.00;($#,##0.00)""", CellCode(4, 2))
        Assert.Equal("$1,050.00", CellText(4, 2).Trim())

        ' Refresh reads the formula of the selected cell back, its picture into the format controls.
        Press(form, "ClearFormulaButton")
        ChooseMenuItem(form, "NumFormatComboBox1", "Fixed")
        ChooseMenuItem(form, "DecimalsComboBox", "0")
        Press(form, "RefreshButton")
        Assert.Equal("=SUM(B2:B3)-C3", Formula(form))
        Assert.Equal("Currency $", Find(Of Button)(form, "NumFormatComboBox1").Text)
        Assert.Equal("2", Find(Of Button)(form, "DecimalsComboBox").Text)
        Assert.Equal("$#,##0.00;($#,##0.00)", Find(Of TextBox)(form, "NumericFormatString").Text)

        ' A bookmark made from a cell goes into the list, from there into a formula outside the
        ' table, and is deleted.
        Press(form, "BookmarkFunctionButton")
        ' C2 holds 1,500, the value the bookmark will carry into the formula outside the table.
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 3))
        Run(Sub() Find(Of TextBox)(form, "BookmarkNameTextBox").Text = "Sales2")
        Press(form, "CreateBookmarkButton")
        Assert.Equal("1,500", Run(Function() doc.Bookmarks("Sales2").Range.Text))
        Press(form, "ClearFormulaButton")
        ' The double-click is what puts the bookmark name into the formula.
        ChooseBookmark(form, "Sales2")
        Run(Sub() Sel().SelectParagraph(1))
        Press(form, "EnterButton")
        ' The outside formula is the document's second field, after the one already entered in B4;
        ' StartsWith allows for anything after the picture.
        Assert.StartsWith("= Sales2 \# ""$#,##0.00;($#,##0.00)""", Run(Function() doc.Fields(2).Code.Text.Trim()))
        Assert.Equal("$1,500.00", Run(Function() doc.Fields(2).Result.Text))
        ' The bookmark is only selected this time, so its name is not added to the formula again
        ' before it is deleted.
        ChooseBookmark(form, "Sales2", doubleClick:=False)
        Press(form, "DeleteBookmarkButton")
        Assert.False(Run(Function() doc.Bookmarks.Exists("Sales2")))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub FormulaViewer_ShowsTheFormulaAndShadesTheCellsItUses()
        ' B4 now holds the formula field, so the viewer has a formula to show for that cell.
        Dim doc = Open(Numbers.Replace("Net||", "Net|{=SUM(B2:B3)-C3}|"))
        Run(Sub() Sel().SelectCell(doc.Tables(1), 4, 2))
        Click("ViewFormulaButton")
        Dim form = OpenForm("FormulaWindow")
        Assert.Equal("=SUM(B2:B3)-C3", Find(Of TextBox)(form, "FormulaTextBox").Text)
        ' The range B2:B3 is expanded to both of its cells, and C3 is added, in row-then-column
        ' order.
        Assert.Equal({"B2", "B3", "C3"}, Shaded())
        Run(Sub() form.Close())
        ' Closing the viewer removes all of the shading again.
        Assert.Empty(Shaded())
    End Sub

    <Fact>
    Public Sub TableLink_NamesATableAndLinksOneOfItsCellsFromAnother()
        ' The extra line forms a second table of one row, whose cell (1, 2) receives the link.
        Dim doc = Open(Numbers & vbLf & "Linked Q1 costs|")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 3, 2))
        Click("wdFTWLink")
        Dim form = OpenForm("TableLinkForm")
        Run(Sub() Find(Of TextBox)(form, "TableNameTextBox").Text = "Results")
        Press(form, "AssignTableNameButton")
        ' The address of the selected cell, B3, is filled in when the table is named.
        Assert.Equal("B3", Find(Of TextBox)(form, "LinkToTableCellAddressTextBox").Text)
        ' The Results bookmark covers the whole four-row table.
        Assert.Equal(4, Run(Function() doc.Bookmarks("Results").Range.Tables(1).Rows.Count))
        ChooseMenuItem(form, "NumFormatComboBox", "Fixed")
        ChooseMenuItem(form, "DecimalsComboBox", "2")
        Run(Sub() Sel().SelectCell(doc.Tables(2), 1, 2))
        Press(form, "InsertTableLinkButton")
        ' Fixed with 2 decimals gives the picture "0.00" without thousands separators, so B3's 300
        ' shows as 300.00.
        Assert.Equal("=sum(Results B3) \# ""0.00""", CellCode(1, 2, table:=2))
        Assert.Equal("300.00", CellText(1, 2, table:=2))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub FormulaBuilder_AnOccupiedCellIsReplacedInsertedIntoOrLeftAlone()
        ' B4 holds the text "note", and a bookmark named Note covers that cell.
        Dim doc = Open(Numbers.Replace("Net||", "Net|note|"))
        Run(Sub() doc.Bookmarks.Add("Note", doc.Tables(1).Cell(4, 2).Range))
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 2))
        Click("wdFormBuild")
        Dim form = OpenForm("FormulaBuilderForm")
        Press(form, "AddCellRefButton")
        ChooseMenuItem(form, "NumFormatComboBox1", "Fixed")
        ChooseMenuItem(form, "DecimalsComboBox", "0")
        ' Each call sets which button answers the occupied-cell dialog, selects B4 again and
        ' presses Enter, so the three answers run against the same cell in turn.
        Dim enter = Sub(choice As String)
                        OnDialog = Sub(f) Find(Of Button)(f, choice).PerformClick()
                        Run(Sub() Sel().SelectCell(doc.Tables(1), 4, 2))
                        Press(form, "EnterButton")
                    End Sub
        enter("Cancel_Button")
        Assert.Equal("note", CellText(4, 2))
        enter("Insert_Button")
        ' Insert keeps the old text and adds the result after a space; Fixed with 0 decimals shows
        ' B2 as 1200, without a separator.
        Assert.Equal("note 1200", CellText(4, 2))
        enter("Replace_Button")
        Assert.Equal("1200", CellText(4, 2))
        Assert.Equal("=B2 \# ""0""", CellCode(4, 2))
        ' The cell's bookmark is kept over the new contents.
        Assert.Equal("1200", Run(Function() doc.Bookmarks("Note").Range.Text))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub FormulaBuilder_RefusesAnOpenEndedFormulaOrSeveralCellsAndScalesPercentPictures()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectCell(doc.Tables(1), 3, 2))
        Click("wdFormBuild")
        Dim form = OpenForm("FormulaBuilderForm")
        Press(form, "AddCellRefButton")
        Press(form, "divideButton")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 4, 2))
        ' "=B3/" ends in an operator, so it is refused and no field is written.
        Press(form, "EnterButton")
        Assert.Contains(Messages, Function(m) m.StartsWith("Invalid Character:"))
        Assert.Null(CellCode(4, 2))

        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 2))
        ' The formula keeps its text after the refusal, so adding B2 completes it as B3/B2.
        Press(form, "AddCellRefButton")
        ChooseMenuItem(form, "NumFormatComboBox1", "Percent")
        ChooseMenuItem(form, "DecimalsComboBox", "0")
        Run(Sub() Sel().SelectCells(doc.Tables(1), 4, 2, 4, 3))
        Press(form, "EnterButton")
        ' A selection of two cells is refused as well.
        Assert.Contains(Messages, Function(m) m.Contains("multiple cells"))
        Assert.Null(CellCode(4, 2))

        Run(Sub() Sel().SelectCell(doc.Tables(1), 4, 2))
        Press(form, "EnterButton")
        ' Percent wraps the formula as (B3/B2)*100 with the picture "0%;(0%)": 300 / 1,200 = 0.25,
        ' times 100 gives 25, shown as 25%.
        Assert.Equal("=(B3/B2)*100 \# ""0%;(0%)""", CellCode(4, 2))
        Assert.Equal("25%", CellText(4, 2).Trim())
        ' Exactly two messages are expected: the invalid character and the multiple cells
        ' refusals.
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub TableLink_RefusesANameOfOtherThanLettersAndDigits()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectCell(doc.Tables(1), 3, 2))
        Click("wdFTWLink")
        Dim form = OpenForm("TableLinkForm")
        ' The space in "Q1 Sales" breaks the letters-and-digits rule.
        Run(Sub() Find(Of TextBox)(form, "TableNameTextBox").Text = "Q1 Sales")
        Press(form, "AssignTableNameButton")
        Assert.Contains(Messages, Function(m) m.StartsWith("Invalid Table Name:"))
        Assert.Equal(0, Run(Function() doc.Bookmarks.Count))
        ' After the refusal the insert button stays hidden, so no link can be made without a name.
        Assert.False(Run(Function() Find(Of Button)(form, "InsertTableLinkButton").Visible))
    End Sub

    <Fact>
    Public Sub FormulaBuilderAndTableLink_RefuseToWorkOutsideATable()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectParagraph(1))
        Click("wdFormBuild")
        Dim builder = OpenForm("FormulaBuilderForm")
        Press(builder, "AddCellRefButton")
        ' Outside a table AddCellRefButton adds no reference, so the formula stays "=".
        Assert.Equal("=", Formula(builder))
        Press(builder, "BookmarkFunctionButton")
        Run(Sub() Find(Of TextBox)(builder, "BookmarkNameTextBox").Text = "Intro")
        Press(builder, "CreateBookmarkButton")
        Assert.Contains(Messages, Function(m) m.StartsWith("Invalid Selection:"))
        Run(Sub() builder.Close())

        Click("wdFTWLink")
        Dim link = OpenForm("TableLinkForm")
        ' Opened outside a table, the form shows "N/A" and cannot assign a name.
        Assert.Equal("N/A", Find(Of TextBox)(link, "TableNameTextBox").Text)
        Assert.False(Run(Function() Find(Of Button)(link, "AssignTableNameButton").Enabled))
        ' Refresh with no table must add no message; the count of two at the end proves it.
        Press(link, "RefreshButton")
        Run(Sub() link.Close())
        Run(Sub() Sel().SelectCell(doc.Tables(1), 3, 2))
        Click("wdFTWLink")
        link = OpenForm("TableLinkForm")
        ' The form opens on a table, but the selection leaves it before the name is assigned,
        ' which produces the second message.
        Run(Sub() Sel().SelectParagraph(1))
        Run(Sub() Find(Of TextBox)(link, "TableNameTextBox").Text = "Results")
        Press(link, "AssignTableNameButton")
        Assert.Contains(Messages, Function(m) m.StartsWith("Unable To Name Table:"))
        Assert.Equal(0, Run(Function() doc.Bookmarks.Count))
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub FormulaBuilder_ADoubleClickedCellIsAddedWhileTheSettingIsOnAndTheFormOpen()
        Dim doc = Open(Numbers)
        Click("wdFormBuild")
        Dim form = OpenForm("FormulaBuilderForm")
        ' The selection change and the double-click event are raised inside the same Run, so the
        ' event sees the new selection.
        Dim doubleClick = Sub(choose As Action)
                              Run(Sub()
                                      choose()
                                      App.RaiseWindowBeforeDoubleClick()
                                  End Sub)
                          End Sub
        doubleClick(Sub() Sel().SelectCell(doc.Tables(1), 2, 2))
        Press(form, "addButton")
        doubleClick(Sub() Sel().SelectCell(doc.Tables(1), 3, 3))
        ' B2, then the plus sign, then C3 build the formula.
        Assert.Equal("=B2+C3", Formula(form))
        ' A double-click outside a table adds nothing to the formula and raises no message.
        doubleClick(Sub() Sel().SelectParagraph(1))
        Try
            ' With FB_Q1 off, the double-click on C2 must leave the formula unchanged; the Finally
            ' sets the setting back to True.
            Run(Sub() Formula_Builder_for_Microsoft_Word_2007.MySettings.Default.FB_Q1 = False)
            doubleClick(Sub() Sel().SelectCell(doc.Tables(1), 2, 3))
        Finally
            Run(Sub() Formula_Builder_for_Microsoft_Word_2007.MySettings.Default.FB_Q1 = True)
        End Try
        Assert.Equal("=B2+C3", Formula(form))
        ' Once the form is closed a double-click no longer reaches it.
        Run(Sub() form.Close())
        ' After the form is closed, the double-click must neither reach it nor raise a message.
        doubleClick(Sub() Sel().SelectCell(doc.Tables(1), 2, 2))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub FormulaBuilder_HighlightBookmarkSelectsTheChosenBookmark()
        Dim doc = Open(Numbers)
        Run(Sub()
                ' The Costs bookmark covers B3:C3, and the selection then moves away, so the
                ' highlight is what selects those cells again.
                Sel().SelectCells(doc.Tables(1), 3, 2, 3, 3)
                doc.Bookmarks.Add("Costs", App.Selection.Range)
                Sel().SelectParagraph(1)
            End Sub)
        Click("wdFormBuild")
        Dim form = OpenForm("FormulaBuilderForm")
        Press(form, "BookmarkFunctionButton")
        ChooseBookmark(form, "Costs", doubleClick:=False)
        Press(form, "HighlightBookmarkButton")
        ' Chr(64 + column) turns column 2 into "B", so the selected cells read as B3 and C3.
        Assert.Equal({"B3", "C3"}, Run(Function() Sel().Cells.Cast(Of Microsoft.Office.Interop.Word.Cell)().Select(Function(c) Chr(64 + c.ColumnIndex) & c.RowIndex).ToArray()))
        Assert.Empty(Messages)

        ' A bookmark deleted since the list was filled is reported and the list refreshed; with no
        ' name chosen nothing happens.
        Run(Sub() doc.Bookmarks("Costs").Delete())
        Press(form, "HighlightBookmarkButton")
        ' Exactly one message is raised, and the refreshed list comes back empty.
        Assert.Equal({"Bookmark Error: The selected Bookmark no longer exists."}, Messages)
        Assert.Empty(Run(Function() Find(Of ListBox)(form, "BookmarkListBox").Items))
        ' With the list empty no name is chosen, so the second press adds no message.
        Press(form, "HighlightBookmarkButton")
        Assert.Single(Messages)
    End Sub

    <Fact>
    Public Sub FormulaBuilder_KeepsTheCaretWhereItWasLeftWhenThePointerComesBack()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 2))
        Click("wdFormBuild")
        Dim form = OpenForm("FormulaBuilderForm")
        Press(form, "AddCellRefButton")
        Press(form, "addButton")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 3, 3))
        Press(form, "AddCellRefButton")
        Dim box = Find(Of TextBox)(form, "FormulaWindowTextBox")
        ' The pointer position is saved so the Finally can put it back after the test moves it.
        Dim pointer = Run(Function() Cursor.Position)
        Try
            ' The caret goes after "=B2" with the pointer away; the pointer then returns and rests
            ' over the inactive form while its timer ticks.
            Run(Sub()
                    ' The pointer is parked below and to the right of the form while the caret is
                    ' placed at position 3, just after "=B2".
                    Cursor.Position = New Point(form.Right + 20, form.Bottom + 20)
                    box.Focus()
                    box.SelectionStart = 3
                End Sub)
            ' The pointer then moves back over the form, and the 500 ms pause lets the form's
            ' timer tick while it rests there; the caret must still be at 3 and the text
            ' unchanged.
            Run(Sub() Cursor.Position = New Point(form.Left + 20, form.Top + 40))
            Threading.Thread.Sleep(500)
            Assert.Equal("=B2+C3", Formula(form))
            Assert.Equal(3, Run(Function() box.SelectionStart))
        Finally
            Run(Sub() Cursor.Position = pointer)
        End Try
        Assert.Empty(Messages)
    End Sub

    Private Shared Function Formula(form As Form) As String
        Return Run(Function() Find(Of TextBox)(form, "FormulaWindowTextBox").Text)
    End Function

    ''' <summary>The cells of the first table shaded bright green, by address.</summary>
    Private Shared Function Shaded() As String()
        ' Only rows 1 to 4 and columns 1 to 3 are checked, the size of Numbers, in row-then-column
        ' order; Chr(64 + c) maps column 1 to "A".
        Return Run(Function() (From r In Enumerable.Range(1, 4) From c In Enumerable.Range(1, 3)
                               Where Doc().Tables(1).Cell(r, c).Shading.BackgroundPatternColorIndex = Microsoft.Office.Interop.Word.WdColorIndex.wdBrightGreen
                               Select Chr(64 + c) & r).ToArray())
    End Function

    ''' <summary>Clicks a name in the function list, the focus moving there from the formula window as a click moves it.</summary>
    Private Shared Sub ChooseFunction(form As Form, name As String)
        Run(Sub()
                Dim list = Find(Of ListBox)(form, "FunctionListBox")
                list.Focus()
                list.SelectedItem = name
                ' OnClick is protected on Control, so reflection invokes it to raise the list's
                ' Click after the item is selected, as a mouse click would; setting SelectedItem
                ' alone does not raise Click.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
            End Sub)
    End Sub

    ''' <summary>Selects (and double-clicks) a name in the bookmark list.</summary>
    Private Shared Sub ChooseBookmark(form As Form, name As String, Optional doubleClick As Boolean = True)
        Run(Sub()
                Dim list = Find(Of ListBox)(form, "BookmarkListBox")
                list.SelectedItem = name
                ' OnDoubleClick is raised the same way, and only when doubleClick is True.
                If doubleClick Then GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
            End Sub)
    End Sub

    ''' <summary>Chooses an item of a drop button's menu.</summary>
    Private Shared Sub ChooseMenuItem(form As Form, button As String, text As String)
        Run(Sub()
                ' CallByName late-binds the KryptonContextMenu property, because the button is
                ' held only as a Button. The first entry of the menu holds the item list, and
                ' First throws if no item has the given text.
                Dim menu = CType(CallByName(Find(Of Button)(form, button), "KryptonContextMenu", CallType.Get), ComponentFactory.Krypton.Toolkit.KryptonContextMenu)
                Dim items = CType(menu.Items(0), ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems).Items
                items.OfType(Of ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem)().First(Function(i) i.Text = text).PerformClick()
            End Sub)
    End Sub
End Class
