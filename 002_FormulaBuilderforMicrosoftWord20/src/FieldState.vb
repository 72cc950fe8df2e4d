' Declares private module-level state for field work: the Word application, the active document,
' an error message, a screen-update flag, a field count, arrays of fields and their text, and a
' document range.
Imports Microsoft.Office.Interop.Word
Imports Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.Office.Core
Imports Word = Microsoft.Office.Interop.Word

Friend Module FieldState

    '**********************************************************************
    ' Modle level data
    '**********************************************************************

    ' Variable to hold message for when there is an error
    Private TheError As String = Nothing

    Private wdApplication As Word.Application = Formula_Builder_For_Microsoft_Word_2010.Globals.ThisAddIn.Application
    ''' <summary>
    ''' Read once, when the module first initializes, so switching documents later does not change
    ''' it.
    ''' </summary>
    Private Frf_Document As Word.Document = wdApplication.ActiveDocument
    Private ScreenUpdateFlag As Boolean = False

    Private Number_Of_Fields As Integer
    Private All_Fields() As Word.Field
    Private All_Fields_Text() As String
    Private MyDocRange As Word.Range

End Module
