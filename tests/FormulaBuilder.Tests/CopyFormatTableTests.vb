Imports Microsoft.Office.Interop.Word
Imports Xunit

''' <summary>Formula Plus Copy / Paste, the Numeric Formatter and the Financial Table Builder.</summary>
Public Class CopyFormatTableTests
    ''' <summary>
    ''' Rows are split at line feeds and cells at bars, and braces hold a field code: a 5 by 3 table
    ''' whose B5 sums B2:B4 (1,200 + 300 − 50) under the picture #,##0, followed by one paragraph
    ''' after the table.
    ''' </summary>
    Private Const Numbers As String =
        "Item|Q1|Q2" & vbLf &
        "Sales|1,200|1,500" & vbLf &
        "Services|300|450" & vbLf &
        "Other|(50)|" & vbLf &
        "Total|{=SUM(B2:B4) \# ""#,##0""}|" & vbLf &
        "After the table."

    <Fact>
    Public Sub FormulaPlusCopyPaste_PastesTheFormulaShiftedAndThePlainCellWithItsFormat()
        Dim doc = Open(Numbers)
        Run(Sub() doc.Tables(1).Cell(4, 2).Range.Font.Name = "Georgia")
        Run(Sub() Sel().SelectCells(doc.Tables(1), 4, 2, 5, 2))
        ' Copies B4:B5, the plain "(50)" and the SUM field below it, as a two-cell block.
        Click("wdSpecialCopy")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 4, 3))
        ' Pasting at C4 moves the block one column right: C4 takes "(50)" with B4's Georgia font,
        ' and C5 takes SUM(C2:C4), 1,500 + 450 − 50 = 1,900.
        Click("wdSpecialPaste")
        Assert.Equal("(50)", CellText(4, 3))
        Assert.Equal("Georgia", Run(Function() doc.Tables(1).Cell(4, 3).Range.Font.Name))
        Assert.Equal("=SUM(C2:C4) \# ""#,##0""", CellCode(5, 3))
        Assert.Equal("1,900", CellText(5, 3))
        ' The copied source formula is left unshifted.
        Assert.Equal("=SUM(B2:B4) \# ""#,##0""", CellCode(5, 2))
    End Sub

    <Fact>
    Public Sub FormulaPlusPaste_ShiftsEveryReferenceAndRangeByTheOffset()
        ' Row 3 holds two fields, one of them with a lower-case reference, and row 4 is empty to
        ' receive the paste.
        Dim doc = Open(
            "1|2|3|{=A1+B1*C1}" & vbLf &
            "4|5|6|" & vbLf &
            "{=SUM(A1:A2)}|{=b1*C2 \# ""0.0""}|7|" & vbLf &
            "|||")
        ' A block of two cells, one row down and one column right.
        Run(Sub() Sel().SelectCells(doc.Tables(1), 3, 1, 3, 2))
        Click("wdSpecialCopy")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 4, 2))
        ' Copying A3:B3 and pasting at B4 gives an offset of one row down and one column right:
        ' A1:A2 becomes B2:B3, and b1 and C2 become C2 and D3 in upper case, with the picture
        ' kept.
        Click("wdSpecialPaste")
        Assert.Equal("=SUM(B2:B3)", CellCode(4, 2))
        Assert.Equal("=C2*D3 \# ""0.0""", CellCode(4, 3))
        ' One cell pasted over several: each copy shifted to its own row.
        Run(Sub() Sel().SelectCells(doc.Tables(1), 1, 4, 1, 4))
        Click("wdSpecialCopy")
        Run(Sub() Sel().SelectCells(doc.Tables(1), 2, 4, 3, 4))
        Click("wdSpecialPaste")
        Assert.Equal("=A2+B2*C2", CellCode(2, 4))
        ' D2 evaluates as 4 + 5 × 6 = 34.
        Assert.Equal("34", CellText(2, 4))
        Assert.Equal("=A3+B3*C3", CellCode(3, 4))
        Assert.Empty(Messages)
        ' A two-letter column moved left past AA becomes one letter.
        doc = Open(String.Join("|", Enumerable.Range(1, 27)) & vbLf & New String("|"c, 26) & "{=AA1*2}")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 27))
        Click("wdSpecialCopy")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 26))
        Click("wdSpecialPaste")
        ' Pasting one column left shifts AA to Z, column 26.
        Assert.Equal("=Z1*2", CellCode(2, 26))
    End Sub

    <Fact>
    Public Sub FormulaPlusPaste_RefusesABlockThatDoesNotFitAndPastesPlainlyOutsideATable()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectCells(doc.Tables(1), 4, 2, 5, 2))
        Click("wdSpecialCopy")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 5, 3))
        Click("wdSpecialPaste")
        ' The two-cell block would need C5:C6, but the table ends at row 5, so nothing is pasted
        ' and C5 stays empty.
        Assert.Contains(Messages, Function(m) m.Contains("does not have" & vbCr & "enough cells"))
        Assert.Equal("", CellText(5, 3))
        ' Paragraph 1 is the text after the table, where a paste builds a new 2 by 1 table whose
        ' formula keeps its original references.
        Run(Sub() Sel().SelectParagraph(1))
        Click("wdSpecialPaste")
        Assert.Equal(2, Run(Function() doc.Tables.Count))
        Assert.Equal("=SUM(B2:B4) \# ""#,##0""", CellCode(2, 1, table:=2))
    End Sub

    <Fact>
    Public Sub NumericFormatter_ReformatsNumbersAndFormulasListsTextAndUndoes()
        Dim doc = Open("Item|Q1" & vbLf & "Sales|1,200" & vbLf & "Other|(50)" & vbLf & "Note|n/a" & vbLf & "Total|{=SUM(B2:B3)}")
        Run(Sub() Sel().SelectCells(doc.Tables(1), 2, 2, 5, 2))
        Click("wdNumFormat")
        Dim form = OpenForm("NumericFormatForm")
        Choose(form, "NumFormatComboBox", "Standard")
        Choose(form, "DecimalsComboBox", "2")
        Press(form, "EnterButton")
        ' With Standard and 2 decimals, 1,200 becomes 1,200.00, and the negative (50) is written
        ' in parentheses.
        Assert.Equal("1,200.00", CellText(2, 2))
        ' Spaces are removed before comparing, so only the digits and parentheses are checked.
        Assert.Equal("(50.00)", CellText(3, 2).Replace(" ", ""))
        ' The field gets the matching picture, and its result is 1,200 − 50 = 1,150.00, because B4
        ' is outside the sum.
        Assert.Equal("=SUM(B2:B3) \# ""#,##0.00;(#,##0.00)""", CellCode(5, 2))
        Assert.Equal("1,150.00", CellText(5, 2))
        ' B4 holds no number, so it is named in a message and left unchanged.
        Assert.Contains(Messages, Function(m) m.Contains("B4 - n/a"))
        Assert.Equal("n/a", CellText(4, 2))

        ' Undo outside the table only asks for the table, and Word redraws again.
        Run(Sub() Sel().SelectParagraph(1))
        Press(form, "UndoButton1")
        Assert.Contains(Messages, Function(m) m.Contains("Please click anywhere in the table"))
        ' Screen updating must be back on even though this undo stopped early.
        Assert.True(App.ScreenUpdating)
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 2))
        Press(form, "UndoButton1")
        ' Undo inside the table restores every cell the formatter changed, the field included.
        Assert.Equal("1,200", CellText(2, 2))
        Assert.Equal("(50)", CellText(3, 2))
        Assert.Equal("=SUM(B2:B3)", CellCode(5, 2))
    End Sub

    <Fact>
    Public Sub NumericFormatter_ReadsNumbersAsWordDoes()
        ' The currency sign and thousands separator are dropped, parentheses mean a negative, and
        ' a percent is read as a fraction, so 25% becomes 0.25.
        Dim doc = Open("$1,200.5|(50)|-3|25%")
        Run(Sub() Sel().SelectCells(doc.Tables(1), 1, 1, 1, 4))
        Click("wdNumFormat")
        Dim form = OpenForm("NumericFormatForm")
        Choose(form, "NumFormatComboBox", "Fixed")
        Choose(form, "DecimalsComboBox", "2")
        Press(form, "EnterButton")
        Assert.Equal({"1200.50", "-50.00", "-3.00", "0.25"},
                     Enumerable.Range(1, 4).Select(Function(c) CellText(1, c)).ToArray())
    End Sub

    <Fact>
    Public Sub NumericFormatter_PercentPictureScalesNumbersAndFormulas()
        Dim doc = Open("0.125|25%|{=A1*2}|{=SUM(A1:B1)*100 \# ""0%;(0%)""}")
        Run(Sub() Sel().SelectCells(doc.Tables(1), 1, 1, 1, 4))
        Click("wdNumFormat")
        Dim form = OpenForm("NumericFormatForm")
        Choose(form, "NumFormatComboBox", "Percent")
        Choose(form, "DecimalsComboBox", "1")
        Press(form, "EnterButton")
        Assert.Equal("12.5%", CellText(1, 1))
        Assert.Equal("25.0%", CellText(1, 2))
        ' The field is wrapped and multiplied by 100, giving (0.125 × 2) × 100 = 25, which is
        ' shown as 25.0%.
        Assert.Equal("=(A1*2)*100 \# ""0.0%;(0.0%)""", CellCode(1, 3))
        Assert.Equal("25.0%", CellText(1, 3))
        ' A formula the add-in wrote for a percent picture keeps its *100.
        Assert.Equal("=SUM(A1:B1)*100 \# ""0.0%;(0.0%)""", CellCode(1, 4))
        ' The sum is (0.125 + 0.25) × 100 = 37.5, so no second *100 is added.
        Assert.Equal("37.5%", CellText(1, 4))
    End Sub

    <Fact>
    Public Sub FinancialTableBuilder_BuildsTheChosenTable()
        Dim doc = Open("Income statement")
        Run(Sub() Sel().SelectParagraph(1))
        Click("wdFinTable")
        Dim form = OpenForm("FinancialTablesForm")
        Run(Sub()
                Find(Of TextBox)(form, "NoRowsTextBox").Text = "4"
                Find(Of ComboBox)(form, "NoColsComboBox").SelectedIndex = 1
                Find(Of ComboBox)(form, "SpaceComboBox").SelectedItem = "1"
                Find(Of ComboBox)(form, "FontComboBox").SelectedItem = "Arial"
                Find(Of ComboBox)(form, "FontSizeComboBox").SelectedItem = "10"
                Find(Of ComboBox)(form, "DecimalComboBox1").SelectedItem = "2"
            End Sub)
        Press(form, "BuildTableButton")
        Assert.Empty(Messages)
        ' After a successful build the form is no longer open.
        Assert.Null(OpenForm("FinancialTablesForm"))
        Dim t = Run(Function() doc.Tables(1))
        ' Four rows as typed, and below the widths add up as 274 + 2 × (7 + 90) = 468 pt.
        Assert.Equal(4, Run(Function() t.Rows.Count))
        ' Two numeric columns (90 pt) each after a 7 pt spacer; the first column takes the rest of 468 pt.
        Assert.Equal({274.0F, 7, 90, 7, 90}, Run(Function() Enumerable.Range(1, 5).Select(Function(c) t.Columns(c).PreferredWidth).ToArray()))
        Assert.Equal("Arial", Run(Function() t.Range.Font.Name))
        ' Below, Tabs reads the row 2 cell of each column: a 90 pt column with its tab 36 pt
        ' before the end gives 54, and the first column and the spacers give none.
        Assert.Equal(10.0F, Run(Function() t.Range.Font.Size))
        ' A decimal tab 36 pt (10 pt, 2 decimals) before the end of each numeric column only.
        Assert.Equal({"", "", "54", "", "54"}, Enumerable.Range(1, 5).Select(Function(c) Tabs(t, c)).ToArray())
    End Sub

    <Fact>
    Public Sub TableRefusals_FinancialTableInsideATableAndBadRowsNumericFormatterOutside()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 2))
        Click("wdFinTable")
        Dim form = OpenForm("FinancialTablesForm")
        Press(form, "BuildTableButton")
        ' A financial table is refused while the selection is inside a table.
        Assert.Contains(Messages, Function(m) m.StartsWith("Invalid Selection: Your selection is within a table."))
        Run(Sub() Sel().SelectParagraph(1))
        Dim rows = Run(Function() Find(Of TextBox)(form, "NoRowsTextBox"))
        ' A non-number and a count of 61 are each refused with a message, and each resets the box
        ' to 5.
        For Each bad In {"five", "61"}
            Run(Sub() rows.Text = bad)
            Press(form, "BuildTableButton")
            Assert.Equal("5", Run(Function() rows.Text))
        Next
        Assert.Contains(Messages, Function(m) m.StartsWith("Invalid Character:"))
        Assert.Contains(Messages, Function(m) m.StartsWith("Too Many Rows:"))
        ' None of the refused builds added a table.
        Assert.Equal(1, Run(Function() doc.Tables.Count))
        Run(Sub() form.Close())

        Click("wdNumFormat")
        ' Paragraph 1 is still selected, so the formatter refuses to work outside a table.
        Press(OpenForm("NumericFormatForm"), "EnterButton")
        Assert.Contains(Messages, Function(m) m.Contains("You must select a range in a table"))
    End Sub

    ''' <summary>Chooses an item of a Krypton drop button's menu, as a click on it does.</summary>
    Private Shared Sub Choose(form As Form, dropButton As String, item As String)
        ' Clicks every item whose text matches in each group of the drop button's menu; a text
        ' that is never found clicks nothing and raises no error, so a misspelt item shows up only
        ' as a later failed assertion.
        Run(Sub()
                Dim menu = Find(Of ComponentFactory.Krypton.Toolkit.KryptonDropButton)(form, dropButton).KryptonContextMenu
                For Each group As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems In menu.Items
                    For Each i In group.Items.OfType(Of ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem)()
                        If i.Text = item Then i.PerformClick()
                    Next
                Next
            End Sub)
    End Sub

    Private Shared Function Tabs(t As Table, column As Integer) As String
        Return Run(Function()
                       ' Selecting the cell moves the test's selection as a side effect; the tab
                       ' positions are joined by spaces, so a cell with no tab stops gives an
                       ' empty string.
                       t.Cell(2, column).Select()
                       Return String.Join(" ", CType(Sel().ParagraphFormat.TabStops, IEnumerable).Cast(Of Single)())
                   End Function)
    End Function
End Class
