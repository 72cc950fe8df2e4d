Imports Word = Microsoft.Office.Interop.Word
Imports System.Text.RegularExpressions

''' <summary>
''' The Formula Viewer: shows the formula of the selected cell (or of the one formula field in the
''' selection) and shades bright green the table cells it uses. The shading is put back on Refresh
''' and when the window closes.
''' </summary>
Public Class FormulaWindow
    Private fwApp As Word.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Cells shaded by ShowFormula, and the shading index each had before, in the same order.
    ''' </summary>
    Private myShadedCells As New List(Of Word.Cell)
    Private mySavedColors As New List(Of Word.WdColorIndex)

    Private Sub FormulaWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The launchers reuse the window through this reference; FormClosed clears it.
            myFormLibrary.myFormulaWindow = Me
            Me.Icon = My.Resources.BSLogo
            KryptonManager.GlobalPaletteMode = My.Settings.FormAppearance
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fwApp.ScreenUpdating = True
        End Try
        ShowFormula()
    End Sub

    Private Sub FormulaWindow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RemoveHighlight()
        myFormLibrary.myFormulaWindow = Nothing
    End Sub

    Private Sub RefreshButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        RemoveHighlight()
        ShowFormula()
    End Sub

    Private Sub ShowFormula()
        Try
            Dim myInTable As Boolean = fwApp.Selection.Information(Word.WdInformation.wdWithInTable)
            Dim myFields As Word.Fields = fwApp.Selection.Fields
            If myInTable Then myFields = fwApp.Selection.Cells(1).Range.Fields
            If myFields.Count = 0 OrElse myFields(1).Type <> Word.WdFieldType.wdFieldExpression Then
                FormulaTextBox.Text = "The selection holds no formula."
                Exit Sub
            End If
            FormulaTextBox.Text = Trim(myFields(1).Code.Text)
            If Not myInTable Then Exit Sub
            Dim myTable As Word.Table = fwApp.Selection.Tables(1)
            Dim myRow As Integer = fwApp.Selection.Cells(1).RowIndex
            Dim myCol As Integer = fwApp.Selection.Cells(1).ColumnIndex
            ' The picture switch is cut off first. A match is a cell or range (B3, B2:B5), the same
            ' after a bookmark naming another table (Sales B3, as Table Link writes it), or one of
            ' ABOVE, LEFT, BELOW and RIGHT, taken as every cell that way from the formula's cell.
            Dim myFormula As String = FormulaTextBox.Text.Split("\"c)(0)
            For Each m As Match In Regex.Matches(myFormula, "(?:([A-Z_]\w*)\s+)?\b([A-Z]{1,2})(\d+)(?::([A-Z]{1,2})(\d+))?\b|\b(ABOVE|LEFT|BELOW|RIGHT)\b", RegexOptions.IgnoreCase)
                Dim t As Word.Table = myTable
                Dim r1 As Integer = myRow, r2 As Integer = myRow, c1 As Integer = myCol, c2 As Integer = myCol
                Select Case UCase(m.Groups(6).Value)
                    Case "ABOVE"
                        r1 = 1
                        r2 = myRow - 1
                    Case "LEFT"
                        c1 = 1
                        c2 = myCol - 1
                    Case "BELOW"
                        r1 = myRow + 1
                        r2 = myTable.Rows.Count
                    Case "RIGHT"
                        c1 = myCol + 1
                        c2 = myTable.Columns.Count
                    Case Else
                        If m.Groups(1).Success Then
                            If Not fwApp.ActiveDocument.Bookmarks.Exists(m.Groups(1).Value) Then Continue For
                            t = fwApp.ActiveDocument.Bookmarks(m.Groups(1).Value).Range.Tables(1)
                        End If
                        r1 = CInt(m.Groups(3).Value)
                        c1 = ColumnNumber(m.Groups(2).Value)
                        r2 = r1
                        c2 = c1
                        If m.Groups(4).Success Then
                            ' A range may name its corners either way round (B5:B2).
                            r2 = Math.Max(r1, CInt(m.Groups(5).Value))
                            r1 = Math.Min(r1, CInt(m.Groups(5).Value))
                            c2 = Math.Max(c1, ColumnNumber(m.Groups(4).Value))
                            c1 = Math.Min(c1, ColumnNumber(m.Groups(4).Value))
                        End If
                End Select
                ' ABOVE in row 1 (and the like) gives an empty run; cells past the table are skipped.
                For r As Integer = Math.Max(r1, 1) To Math.Min(r2, t.Rows.Count)
                    For c As Integer = Math.Max(c1, 1) To Math.Min(c2, t.Columns.Count)
                        Dim myCell As Word.Cell = t.Cell(r, c)
                        myShadedCells.Add(myCell)
                        mySavedColors.Add(myCell.Shading.BackgroundPatternColorIndex)
                        myCell.Shading.BackgroundPatternColorIndex = Word.WdColorIndex.wdBrightGreen
                    Next
                Next
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fwApp.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Column number of column letters, the reverse of GetAlphaCol: "A" is 1, "AA" is 27.
    ''' </summary>
    Private Function ColumnNumber(ByVal Letters As String) As Integer
        For Each ch As Char In UCase(Letters)
            ColumnNumber = ColumnNumber * 26 + Asc(ch) - 64
        Next
    End Function

    Private Sub RemoveHighlight()
        Try
            ' Walked backwards, so a cell shaded twice ends with the colour it had before the first.
            For i As Integer = myShadedCells.Count - 1 To 0 Step -1
                myShadedCells(i).Shading.BackgroundPatternColorIndex = mySavedColors(i)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fwApp.ScreenUpdating = True
        End Try
        myShadedCells.Clear()
        mySavedColors.Clear()
    End Sub

End Class
