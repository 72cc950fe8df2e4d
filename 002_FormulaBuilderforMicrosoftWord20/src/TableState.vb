' Declares private module-level state for the cells of a Word table selection: the selection and
' its cells, arrays of cell text, formulas, values, row and column indexes, order, addresses,
' ranges and positions, and row, column and cell counts.
Imports Microsoft.Office.Interop.Word
Imports Word = Microsoft.Office.Interop.Word

Module TableState

    Private myApplication As Word.Application = Formula_Builder_For_Microsoft_Word_2010.Globals.ThisAddIn.Application

    ' Module level data
    Private myTable As Word.Cells = Nothing
    Private myTableCells() As Word.Cell = Nothing
    Private mySelection As Word.Selection = Nothing

    Private myCellText() As String
    Private myCellFormula() As String
    Private myCellValue() As Object
    Private myRowIndex() As Integer
    Private myColumnIndex() As Integer
    Private myRowCount As Integer
    Private myColumnCount As Integer
    Private myCellOrder() As Integer
    Private myCellAddress() As String
    Private myCellRange() As String
    Private myCellCount As Integer
    Private myCellPosition() As Integer

End Module
