' Stands in for the Word primary interop assembly (Microsoft.Office.Interop.Word): the interfaces,
' enums and event delegates the add-in calls, with the PIA's names, parameter names, optional
' parameters, read/write-ness and enum values. The working classes are in WordDocument.vb,
' WordRange.vb and WordFields.vb.
Namespace Microsoft.Office.Interop.Word

''' <summary>
''' Like every enum in this file, this declares only a few of Word's members, each at Word's own
''' value. Any other value Word defines has no name here and shows as a bare number when formatted.
''' </summary>
Public Enum WdInformation
    wdWithInTable = 12
End Enum
Public Enum WdFieldType
    wdFieldExpression = 34
End Enum
Public Enum WdUnits
    wdCharacter = 1
    wdLine = 5
End Enum
Public Enum WdCollapseDirection
    wdCollapseEnd = 0
    wdCollapseStart = 1
End Enum
Public Enum WdBreakType
    wdSectionBreakNextPage = 2
End Enum
Public Enum WdBorderType
    wdBorderBottom = -3
End Enum
Public Enum WdLineStyle
    wdLineStyleNone = 0
    wdLineStyleSingle = 1
    wdLineStyleDouble = 7
End Enum
Public Enum WdLineWidth
    wdLineWidth025pt = 2
    wdLineWidth050pt = 4
End Enum
Public Enum WdColorIndex
    wdAuto = 0
    wdTurquoise = 3
    wdBrightGreen = 4
End Enum
Public Enum WdColor
    wdColorAutomatic = -16777216
End Enum
Public Enum WdTextureIndex
    wdTextureNone = 0
End Enum
Public Enum WdBookmarkSortBy
    wdSortByName = 0
End Enum
Public Enum WdOrientation
    wdOrientPortrait = 0
    wdOrientLandscape = 1
End Enum
Public Enum WdLineSpacing
    wdLineSpaceSingle = 0
End Enum
Public Enum WdParagraphAlignment
    wdAlignParagraphLeft = 0
End Enum
Public Enum WdOutlineLevel
    wdOutlineLevelBodyText = 10
End Enum
Public Enum WdPreferredWidthType
    wdPreferredWidthPoints = 3
End Enum
Public Enum WdTabAlignment
    wdAlignTabDecimal = 3
End Enum
Public Enum WdTabLeader
    wdTabLeaderSpaces = 0
End Enum
Public Enum WdCharacterWidth
    wdWidthHalfWidth = 6
    wdWidthFullWidth = 7
End Enum
Public Enum WdDefaultFilePath
    wdDocumentsPath = 0
End Enum

Public Delegate Sub ApplicationEvents4_DocumentBeforeCloseEventHandler(Doc As Document, ByRef Cancel As Boolean)
Public Delegate Sub ApplicationEvents4_DocumentBeforePrintEventHandler(Doc As Document, ByRef Cancel As Boolean)
Public Delegate Sub ApplicationEvents4_DocumentBeforeSaveEventHandler(Doc As Document, ByRef SaveAsUI As Boolean, ByRef Cancel As Boolean)
Public Delegate Sub ApplicationEvents4_WindowBeforeDoubleClickEventHandler(Sel As Selection, ByRef Cancel As Boolean)

''' <summary>
''' Only a small subset of Word's Application members and events is declared. Word's also has
''' members such as Documents, Quit and Run, which code built against this interface cannot reach.
''' </summary>
Public Interface Application
    Sub Activate()
    ReadOnly Property ActiveDocument As Document
    ReadOnly Property ActiveWindow As Window
    ReadOnly Property Application As Application
    Function InchesToPoints(Inches As Single) As Single
    Property ScreenUpdating As Boolean
    ReadOnly Property Selection As Selection
    Event DocumentBeforeClose As ApplicationEvents4_DocumentBeforeCloseEventHandler
    Event DocumentBeforePrint As ApplicationEvents4_DocumentBeforePrintEventHandler
    Event DocumentBeforeSave As ApplicationEvents4_DocumentBeforeSaveEventHandler
    Event WindowBeforeDoubleClick As ApplicationEvents4_WindowBeforeDoubleClickEventHandler
End Interface

''' <summary>
''' Only three members are declared. Word's Document also has Range, Sections, Paragraphs, Save and
''' Close, among many others.
''' </summary>
Public Interface Document
    ReadOnly Property Bookmarks As Bookmarks
    ReadOnly Property Fields As Fields
    ReadOnly Property Tables As Tables
End Interface

Public Interface Bookmark
    Sub Delete()
    ReadOnly Property Empty As Boolean
    ReadOnly Property Name As String
    ReadOnly Property Range As Range
    Sub [Select]()
End Interface
''' <summary>
''' Empty here, whereas Word's TabStop exposes Position, Alignment and Leader, and a Clear method.
''' </summary>
Public Interface TabStop
End Interface
Public Interface Template
End Interface

Public Interface Bookmarks
    Inherits IEnumerable
    Function Add(Name As String, Optional ByRef Range As Object = Nothing) As Bookmark
    ReadOnly Property Count As Integer
    Property DefaultSorting As WdBookmarkSortBy
    Function Exists(Name As String) As Boolean
    ' The PIA's Item is a default method taking ByRef Index; VB declares a default member only as a
    ' property, whose parameters are ByVal. Calls read the same: Bookmarks(name), Bookmarks.Item(i).
    Default ReadOnly Property Item(Index As Object) As Bookmark
    Property ShowHidden As Boolean
End Interface

Public Interface Border
    Property LineStyle As WdLineStyle
    Property LineWidth As WdLineWidth
End Interface

Public Interface Borders
    Inherits IEnumerable
    Default ReadOnly Property Item(Index As WdBorderType) As Border
End Interface

Public Interface Cell
    Property Borders As Borders
    ReadOnly Property ColumnIndex As Integer
    ReadOnly Property Range As Range
    ReadOnly Property RowIndex As Integer
    Sub [Select]()
    ReadOnly Property Shading As Shading
End Interface

Public Interface Cells
    Inherits IEnumerable
    ReadOnly Property Count As Integer
    Default ReadOnly Property Item(Index As Integer) As Cell
End Interface

Public Interface Characters
    Inherits IEnumerable
    ReadOnly Property Count As Integer
End Interface

Public Interface Column
    Property PreferredWidth As Single
    Sub [Select]()
End Interface

Public Interface Columns
    Inherits IEnumerable
    ReadOnly Property Count As Integer
    Default ReadOnly Property Item(Index As Integer) As Column
    Property PreferredWidthType As WdPreferredWidthType
End Interface

Public Interface Field
    Property Code As Range
    Sub Delete()
    Property Result As Range
    Sub [Select]()
    ReadOnly Property Type As WdFieldType
    Function Update() As Boolean
End Interface

Public Interface Fields
    Inherits IEnumerable
    Function Add(Range As Range, Optional ByRef Type As Object = Nothing, Optional ByRef Text As Object = Nothing, Optional ByRef PreserveFormatting As Object = Nothing) As Field
    ReadOnly Property Count As Integer
    Default ReadOnly Property Item(Index As Integer) As Field
    Function Update() As Integer
End Interface

Public Interface Font
    Property Name As String
    Property Size As Single
End Interface

Public Interface PageSetup
    Property LeftMargin As Single
    Property Orientation As WdOrientation
    Property PageWidth As Single
    Property RightMargin As Single
End Interface

Public Interface ParagraphFormat
    Property Alignment As WdParagraphAlignment
    Property CharacterUnitFirstLineIndent As Single
    Property CharacterUnitLeftIndent As Single
    Property CharacterUnitRightIndent As Single
    Property FirstLineIndent As Single
    Property Hyphenation As Integer
    Property KeepTogether As Integer
    Property KeepWithNext As Integer
    Property LeftIndent As Single
    Property LineSpacingRule As WdLineSpacing
    Property LineUnitAfter As Single
    Property LineUnitBefore As Single
    Property NoLineNumber As Integer
    Property OutlineLevel As WdOutlineLevel
    Property PageBreakBefore As Integer
    Property RightIndent As Single
    Property SpaceAfter As Single
    Property SpaceAfterAuto As Integer
    Property SpaceBefore As Single
    Property SpaceBeforeAuto As Integer
    Property TabStops As TabStops
    Property WidowControl As Integer
End Interface

Public Interface Range
    ReadOnly Property Cells As Cells
    ReadOnly Property Columns As Columns
    ReadOnly Property Fields As Fields
    Property Font As Font
    Function InRange(Range As Range) As Boolean
    ReadOnly Property Information(Type As WdInformation) As Object
    Sub InsertAfter(Text As String)
    Sub [Select]()
    ReadOnly Property Shading As Shading
    ReadOnly Property Tables As Tables
    Property Text As String
End Interface

''' <summary>
''' Only Count is declared, whereas Word's Rows also offers Item, Add and row formatting such as
''' height.
''' </summary>
Public Interface Rows
    Inherits IEnumerable
    ReadOnly Property Count As Integer
End Interface

Public Interface Section
    Property PageSetup As PageSetup
End Interface

Public Interface Sections
    Inherits IEnumerable
    Default ReadOnly Property Item(Index As Integer) As Section
End Interface

Public Interface Selection
    ReadOnly Property Application As Application
    ReadOnly Property Bookmarks As Bookmarks
    ReadOnly Property Cells As Cells
    ReadOnly Property Characters As Characters
    Sub Collapse(Optional ByRef Direction As Object = Nothing)
    Sub Copy()
    Function Delete(Optional ByRef Unit As Object = Nothing, Optional ByRef Count As Object = Nothing) As Integer
    ReadOnly Property Document As Document
    ReadOnly Property Fields As Fields
    Property Font As Font
    ReadOnly Property Information(Type As WdInformation) As Object
    Sub InsertAfter(Text As String)
    Sub InsertBreak(Optional ByRef Type As Object = Nothing)
    Sub InsertFormula(Optional ByRef Formula As Object = Nothing, Optional ByRef NumberFormat As Object = Nothing)
    Function MoveEnd(Optional ByRef Unit As Object = Nothing, Optional ByRef Count As Object = Nothing) As Integer
    Function MoveRight(Optional ByRef Unit As Object = Nothing, Optional ByRef Count As Object = Nothing, Optional ByRef Extend As Object = Nothing) As Integer
    Function MoveUp(Optional ByRef Unit As Object = Nothing, Optional ByRef Count As Object = Nothing, Optional ByRef Extend As Object = Nothing) As Integer
    Property PageSetup As PageSetup
    Property ParagraphFormat As ParagraphFormat
    Sub Paste()
    ReadOnly Property Range As Range
    ReadOnly Property Sections As Sections
    Sub SelectColumn()
    Sub SelectRow()
    Sub SplitTable()
    Function StartOf(Optional ByRef Unit As Object = Nothing, Optional ByRef Extend As Object = Nothing) As Integer
    ReadOnly Property Tables As Tables
    Property Text As String
    Sub WholeStory()
End Interface

Public Interface Shading
    Property BackgroundPatternColor As WdColor
    Property BackgroundPatternColorIndex As WdColorIndex
    Property ForegroundPatternColor As WdColor
    Property Texture As WdTextureIndex
End Interface

Public Interface TabStops
    Inherits IEnumerable
    Function Add(Position As Single, Optional ByRef Alignment As Object = Nothing, Optional ByRef Leader As Object = Nothing) As TabStop
End Interface

Public Interface Table
    Function Cell(Row As Integer, Column As Integer) As Cell
    ReadOnly Property Columns As Columns
    Property PreferredWidth As Single
    Property PreferredWidthType As WdPreferredWidthType
    ReadOnly Property Range As Range
    ReadOnly Property Rows As Rows
    Sub [Select]()
End Interface

Public Interface Tables
    Inherits IEnumerable
    Function Add(Range As Range, NumRows As Integer, NumColumns As Integer, Optional ByRef DefaultTableBehavior As Object = Nothing, Optional ByRef AutoFitBehavior As Object = Nothing) As Table
    ReadOnly Property Count As Integer
    Default ReadOnly Property Item(Index As Integer) As Table
End Interface

Public Interface View
    Property TableGridlines As Boolean
End Interface

Public Interface Window
    ReadOnly Property View As View
End Interface

End Namespace
