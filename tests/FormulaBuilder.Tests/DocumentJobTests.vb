Imports Microsoft.Office.Interop.Word
Imports Xunit

''' <summary>The jobs on the document as a whole: buy, help, pages, lines and the document events.</summary>
Public Class DocumentJobTests

    ''' <summary>The programs started so far, waiting up to 5 s for at least atLeast of them.</summary>
    Private Shared Function OpenedCount(Optional atLeast As Integer = 0) As Integer
        ' The loop polls every 100 ms for at most 50 tries, about 5 s. It counts the lines of the
        ' Opened file, or 0 while that file does not exist, and returns the last count even if it
        ' is still below atLeast, so the caller's assertion reports the real number; with the
        ' default of 0 it returns after the first sleep.
        Dim count = 0
        For i = 1 To 50
            Threading.Thread.Sleep(100)
            count = If(IO.File.Exists(Opened), IO.File.ReadAllLines(Opened).Length, 0)
            If count >= atLeast Then Exit For
        Next
        Return count
    End Function

    <Fact>
    Public Sub BuyAndHelp_HandTheBuyAddressAndTheHelpFileToTheDesktop()
        Open("")
        ' The Opened file keeps lines from earlier tests, so only the lines after this baseline
        ' belong to this test.
        Dim before = OpenedCount()
        Click("BuyAEButton")
        Click("BuyItButtonSmall")
        Click("BuyItButtonSmall2")
        Click("wdFTWHelp2")
        Assert.Equal(before + 4, OpenedCount(before + 4))
        ' The four programs run side by side, so their lines come in any order.
        Dim programs = IO.File.ReadAllLines(Opened).Skip(before)
        ' The three buy buttons each hand over the same BuyPage address.
        Assert.Equal(3, programs.Count(Function(p) p = BuyPage))
        Assert.Single(programs, Function(p) p.EndsWith("FRT_Accounting_Edition.chm"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub InsertLandscapePage_PutsALandscapeSectionBetweenTwoPortraitOnes()
        Open("Intro" & vbLf & "Body" & vbLf & "End")
        Run(Sub() Sel().SelectParagraph(2))
        Click("wdInsertLandscapePage")
        Assert.Equal(WdOrientation.wdOrientLandscape, Run(Function() Sel().Sections(1).PageSetup.Orientation))
        Run(Sub() Sel().SelectParagraph(1))
        Assert.Equal(WdOrientation.wdOrientPortrait, Run(Function() Sel().Sections(1).PageSetup.Orientation))
        ' Word writes a section or page break as Chr(12), so two of them show the landscape
        ' section closed off from the portrait text on both sides.
        Assert.Equal(2, Run(Function() CType(Doc(), DocumentClass).ToText().Count(Function(c) c = Chr(12))))

        ' Inside a table it refuses and changes nothing.
        Dim table = Open("A|1" & vbLf & "B|2").Tables(1)
        Run(Sub() Sel().SelectCell(table, 1, 2))
        Click("wdInsertLandscapePage")
        Assert.Contains(Messages, Function(m) m.Contains("Your selection is within a table."))
        ' No break character may appear anywhere in the text after the refusal.
        Assert.DoesNotContain(CStr(Chr(12)), Run(Function() CType(Doc(), DocumentClass).ToText()))
    End Sub

    <Fact>
    Public Sub InsertLineAboveTable_AddsAnEmptyParagraphAboveATableAtTheStart()
        Dim table = Open("A|1" & vbLf & "B|2").Tables(1)
        Run(Sub() Sel().SelectCell(table, 2, 2))
        Click("wdInsertLine")
        Dim content = Run(Function() CType(Doc(), DocumentClass).Content)
        ' The first content item is the new empty paragraph and the second is the table itself.
        Assert.Equal("", content(0))
        Assert.IsAssignableFrom(Of Table)(content(1))
    End Sub

    <Fact>
    Public Sub DocumentEvents_RecalculateOnPrintWhenAskedAndCloseTheOpenToolForm()
        Dim settings = Formula_Builder_for_Microsoft_Word_2007.MySettings.Default
        Dim doc = Open("A|1" & vbLf & "B|2" & vbLf & "Total|{=SUM(ABOVE)}")
        Run(Sub() doc.Tables(1).Cell(1, 2).Range.Text = "10")
        ' OnDialog answers the recalculation dialog by pressing its RecalcAllButton.
        OnDialog = Sub(f) Find(Of Button)(f, "RecalcAllButton").PerformClick()
        Try
            ' With recalculation asked for on print but not on save, the save leaves the total at
            ' the old 1 + 2 = 3, and only the print brings it to 10 + 2 = 12.
            settings.RE_Q_PR = True
            settings.RE_Q_SV = False
            Run(Sub() App.RaiseDocumentBeforeSave())
            Assert.Equal("3", CellText(3, 2))
            Run(Sub() App.RaiseDocumentBeforePrint())
            Assert.Equal("12", CellText(3, 2))
        Finally
            settings.RE_Q_PR = False
        End Try

        Click("wdFTWAbout")
        Assert.NotNull(OpenForm("AboutForm"))
        ' Closing the document must also close the About form opened from the ribbon.
        Run(Sub() App.RaiseDocumentBeforeClose())
        Assert.Null(OpenForm("AboutForm"))
    End Sub
End Class
