' Declares the objects behind a custom Office command-bar toolbar for the formula tools. They are
' the toolbar itself, its buttons, a combo box for numeric strings, and a one-click formatter made
' of a button, three popups, three combo boxes and sets of numbered buttons. Every control except
' the toolbar is declared WithEvents, so Handles clauses on these fields receive its events.
' Module-level Dim makes all of them private to this module.
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Core
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports Word = Microsoft.Office.Interop.Word

Friend Module RibbonControls

    '***********************************************************************************************
    '  GLOBAL DECLARATIONS
    '***********************************************************************************************
    Private myApplication As Word.Application = Formula_Builder_For_Microsoft_Word_2010.Globals.ThisAddIn.Application

    '***********************************************************************************************
    '  DESCLARATION FOR CREATING THE FRF TOOLBAR
    '***********************************************************************************************

    Dim WithEvents btnFormulaBuilder As CommandBarButton
    Dim WithEvents btnFormulaRecalc As CommandBarButton
    ''' <summary>
    ''' Both names on this line are WithEvents CommandBarButton fields.
    ''' </summary>
    Dim WithEvents btnFormulaCopy, btnFormulaPaste As CommandBarButton
    Dim WithEvents btnCellAddress As CommandBarButton
    Dim WithEvents btnFormulaToText As CommandBarButton

    Dim WithEvents btnTableLink As CommandBarButton
    Dim WithEvents btnDoubleUnderline As CommandBarButton
    Dim WithEvents btnFinancialTable As CommandBarButton
    Dim WithEvents btnNumericFormatter As CommandBarButton
    Dim WithEvents btnBuy As CommandBarButton
    Dim WithEvents btnClearUnderline As CommandBarButton
    Dim WithEvents btnFormulaViewer As CommandBarButton
    Dim WithEvents btnHelp As CommandBarButton
    Dim WithEvents btnSingleUnderline As CommandBarButton
    ''' <summary>
    ''' A plain field without WithEvents, so no toolbar events can be handled through it.
    ''' </summary>
    Dim FRFToolbar As CommandBar

    ' Declare variables for the numeric string fromatter
    Dim WithEvents btnNumericString As Microsoft.Office.Core.CommandBarComboBox

    ' Declare variables for the one click formatter
    Dim WithEvents btn1ClickFormula As Microsoft.Office.Core.CommandBarButton
    ''' <summary>
    ''' The first one-click popup, declared next to a combo box and five buttons numbered 1 to 5.
    ''' </summary>
    Dim WithEvents btn1ClickMenu As Microsoft.Office.Core.CommandBarPopup
    Dim WithEvents btn1ClickFormatText As Microsoft.Office.Core.CommandBarComboBox
    Dim WithEvents btn1ClickMenu1 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickMenu2 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickMenu3 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickMenu4 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickMenu5 As Microsoft.Office.Core.CommandBarButton
    ''' <summary>
    ''' The second popup, declared with a combo box and seven buttons numbered 0 to 6.
    ''' </summary>
    Dim WithEvents btn1ClickDecimalMenu As Microsoft.Office.Core.CommandBarPopup
    Dim WithEvents btn1ClickDecimalText As Microsoft.Office.Core.CommandBarComboBox
    Dim WithEvents btn1ClickDecimalMenu0 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickDecimalMenu1 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickDecimalMenu2 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickDecimalMenu3 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickDecimalMenu4 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickDecimalMenu5 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickDecimalMenu6 As Microsoft.Office.Core.CommandBarButton

    ''' <summary>
    ''' The third popup, declared with a combo box and five buttons numbered 1 to 5.
    ''' </summary>
    Dim WithEvents btn1ClickFunction As Microsoft.Office.Core.CommandBarPopup
    Dim WithEvents btn1ClickFunctionText As Microsoft.Office.Core.CommandBarComboBox
    Dim WithEvents btn1ClickFunction1 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickFunction2 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickFunction3 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickFunction4 As Microsoft.Office.Core.CommandBarButton
    Dim WithEvents btn1ClickFunction5 As Microsoft.Office.Core.CommandBarButton

End Module
