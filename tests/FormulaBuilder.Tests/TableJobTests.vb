Imports Microsoft.Office.Interop.Word
Imports Xunit

''' <summary>The jobs that work on the table under the selection, driven from the ribbon.</summary>
Public Class TableJobTests
    Private Const Numbers As String =
        "Item|Q1|Q2" & vbLf &
        "Sales|1,200|1,500" & vbLf &
        "Services|300|450" & vbLf &
        "Other|(50)|25" & vbLf &
        "Total|{=SUM(ABOVE) \# ""#,##0;(#,##0)""}|{=SUM(B2:B4)*2}" & vbLf &
        "After the table."

    <Fact>
    Public Sub DisplayCellAddress_ShowsTheCellAndTheTablesName()
        Dim doc = Open(Numbers)
        Run(Sub() doc.Bookmarks.Add("Income", doc.Tables(1).Range))
        Run(Sub() Sel().SelectCell(doc.Tables(1), 3, 2))
        Click("wdCellAddress")
        Dim form = OpenForm("CellAddressForm")
        Assert.Equal("B3", Find(Of TextBox)(form, "CellAddressTextBox").Text)
        Assert.Equal("Income", Find(Of TextBox)(form, "TableNameTextBox").Text)

        Run(Sub() Sel().SelectCells(doc.Tables(1), 2, 2, 3, 3))
        Press(form, "RefreshButton")
        Assert.Equal("Multiple Cells Selected", Find(Of TextBox)(form, "CellAddressTextBox").Text)
        Run(Sub() Sel().SelectParagraph(1))
        Press(form, "RefreshButton")
        Assert.Equal("N/A", Find(Of TextBox)(form, "CellAddressTextBox").Text)

        Run(Sub() form.Close())
        Run(Sub() Sel().SelectParagraph(1))
        Click("wdCellAddress")
        Assert.Equal("N/A", Find(Of TextBox)(OpenForm("CellAddressForm"), "CellAddressTextBox").Text)
    End Sub

    <Fact>
    Public Sub Recalculate_UpdatesTheFieldsOfTheDocumentAndCountsThem()
        Dim doc = Open(Numbers)
        Run(Sub() doc.Tables(1).Cell(2, 2).Range.Text = "2,000")
        Assert.Equal("1,450", CellText(5, 2))
        OnDialog = Sub(f) Find(Of Button)(f, "RecalcAllButton").PerformClick()
        Click("wdFRmenu")
        Assert.Equal("2,250", CellText(5, 2))
        Assert.Equal("4500", CellText(5, 3))
        Assert.Contains(Messages, Function(m) m.Contains("2 formula fields were recalculated."))
    End Sub

    <Fact>
    Public Sub ConvertFormulasToText_ReplacesTheFieldsOfTheColumnByTheirResults()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectCell(doc.Tables(1), 5, 2))
        Answer = Function(text) If(text.Contains("recalculate"), "No", Nothing)
        Click("wdFTTmenu3")
        Assert.Null(CellCode(5, 2))
        Assert.Equal("1,450", CellText(5, 2))
        Assert.Equal("=SUM(B2:B4)*2", CellCode(5, 3))
    End Sub

    <Fact>
    Public Sub ConvertFormulasToText_RefusesASelectionWithoutFormulas()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 2))
        Click("wdFTTmenu2")
        Assert.Contains(Messages, Function(m) m.Contains("no formula fields"))
        Assert.Equal("{=SUM(ABOVE) \# ""#,##0;(#,##0)""}", CellCodeText(5, 2))
    End Sub

    <Fact>
    Public Sub OneClickFormula_SumsTheRunAboveWithTheChosenPicture()
        Dim doc = Open("Item|Q1|Q2" & vbLf & "A|1,000|5" & vbLf & "B|2,500|7" & vbLf & "C|(500)|9" & vbLf & "Total||")
        Run(Sub() CType(WordHost.Loader.Control("FunctionDropDown"), Microsoft.Office.Tools.Ribbon.RibbonDropDownImpl).PerformSelect("SUM"))
        Run(Sub() CType(WordHost.Loader.Control("NumericDropDown"), Microsoft.Office.Tools.Ribbon.RibbonDropDownImpl).PerformSelect("Standard"))
        Run(Sub() CType(WordHost.Loader.Control("DecimalDropDown"), Microsoft.Office.Tools.Ribbon.RibbonDropDownImpl).PerformSelect("0"))
        Run(Sub() Sel().SelectCells(doc.Tables(1), 5, 2, 5, 3))
        Click("QuickSumButton")
        Assert.Equal("=SUM(B2:B4) \# ""#,##0;(#,##0)""", CellCode(5, 2))
        Assert.Equal("3,000", CellText(5, 2))
        Assert.Equal("=SUM(C2:C4) \# ""#,##0;(#,##0)""", CellCode(5, 3))
        Assert.Equal("21", CellText(5, 3).Trim())
    End Sub

    <Fact>
    Public Sub OneClickFormula_SumsTheUnbrokenRunAboveElseToTheLeftElseRefuses()
        Dim doc = Open("Item|Q1|Q2|Sum" & vbLf & "A|text|5|" & vbLf & "B|20|7|" & vbLf & "C|30|9|" & vbLf & "Total|||")
        Run(Sub() CType(WordHost.Loader.Control("FunctionDropDown"), Microsoft.Office.Tools.Ribbon.RibbonDropDownImpl).PerformSelect("SUM"))
        Run(Sub() CType(WordHost.Loader.Control("NumericDropDown"), Microsoft.Office.Tools.Ribbon.RibbonDropDownImpl).PerformSelect("Fixed"))
        Run(Sub() CType(WordHost.Loader.Control("DecimalDropDown"), Microsoft.Office.Tools.Ribbon.RibbonDropDownImpl).PerformSelect("0"))
        Run(Sub() Sel().SelectCell(doc.Tables(1), 5, 2))
        Click("QuickSumButton")
        Assert.Equal("=SUM(B3:B4) \# ""0""", CellCode(5, 2))
        Run(Sub() Sel().SelectCell(doc.Tables(1), 3, 4))
        Click("QuickSumButton")
        Assert.Equal("=SUM(B3:C3) \# ""0""", CellCode(3, 4))
        Assert.Equal("27", CellText(3, 4))
        Run(Sub() Sel().SelectCell(doc.Tables(1), 2, 4))
        Click("QuickSumButton")
        Assert.Null(CellCode(2, 4))
        Assert.Single(Messages, Function(m) m.Contains("1-Click Formula only works automatically"))

        ' A run of formulas ends at a field that is no formula, such as a page number.
        doc = Open("Item|Q1" & vbLf & "Page|{PAGE}" & vbLf & "A|{=2}" & vbLf & "B|{=3}" & vbLf & "Total|")
        Run(Sub() Sel().SelectCell(doc.Tables(1), 5, 2))
        Click("QuickSumButton")
        Assert.Equal("=SUM(B3:B4) \# ""0""", CellCode(5, 2))
    End Sub

    <Fact>
    Public Sub Underlines_SetAndClearTheBottomBorderOfEachSelectedCell()
        Dim doc = Open(Numbers)
        Run(Sub() Sel().SelectCells(doc.Tables(1), 4, 2, 4, 3))
        Click("SingleUnderlineButton")
        Assert.Equal(WdLineStyle.wdLineStyleSingle, BottomBorder(4, 2))
        Assert.Equal(WdLineStyle.wdLineStyleSingle, BottomBorder(4, 3))
        Click("wdDblUnderline")
        Assert.Equal(WdLineStyle.wdLineStyleDouble, BottomBorder(4, 3))
        Click("ClearUnderlineButton")
        Assert.Equal(WdLineStyle.wdLineStyleNone, BottomBorder(4, 2))
        Assert.Equal(WdLineStyle.wdLineStyleNone, BottomBorder(3, 2))
    End Sub

    <Fact>
    Public Sub TableTools_RefuseASelectionOutsideATable()
        Open(Numbers)
        Run(Sub() Sel().SelectParagraph(1))
        Click("SingleUnderlineButton")
        Click("QuickSumButton")
        Click("wdFTTmenu1b")
        Assert.Equal(3, Messages.Count)
    End Sub

    Private Function BottomBorder(row As Integer, column As Integer) As WdLineStyle
        Return Run(Function() Doc().Tables(1).Cell(row, column).Borders(WdBorderType.wdBorderBottom).LineStyle)
    End Function

    Private Function CellCodeText(row As Integer, column As Integer) As String
        Return "{" & CellCode(row, column) & "}"
    End Function
End Class
