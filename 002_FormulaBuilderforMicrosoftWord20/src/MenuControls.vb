' Declares the shared state for the add-in's Office command-bar menus: picture handles for menu
' images, a Word template, and buttons for formula, table and other menu entries. The buttons are
' declared WithEvents, so any Click handlers bound with Handles follow whichever button object is
' currently assigned to each field. A first-time flag and the add-in's Word application complete
' the state.
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Core
Imports ComponentFactory.Krypton.Toolkit
Imports System.Reflection
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic
Imports Word = Microsoft.Office.Interop.Word

Friend Module MenuControls

    ' Variables to store the 32bit images value for the Field Objects to be valid on other PC's
    Friend _menuPicture1 As stdole.IPictureDisp
    ''' <summary>
    ''' The pictures are kept in module fields rather than locals, so each image object stays
    ''' referenced for as long as the module lives.
    ''' </summary>
    Friend _menuPicture2 As stdole.IPictureDisp
    Friend _menuPicture3 As stdole.IPictureDisp
    Friend _menuPicture4 As stdole.IPictureDisp
    Friend _menuPicture5 As stdole.IPictureDisp
    Friend _menuPicture6 As stdole.IPictureDisp
    Friend _menuPicture7 As stdole.IPictureDisp
    Friend _menuPicture8 As stdole.IPictureDisp
    Friend _menuPicture9 As stdole.IPictureDisp
    Friend _menuPicture10 As stdole.IPictureDisp
    Friend _menuPicture11 As stdole.IPictureDisp
    Friend _menuPicture12 As stdole.IPictureDisp
    Friend _menuPicture13 As stdole.IPictureDisp
    Friend _menuPicture14 As stdole.IPictureDisp
    Friend _menuPicture15 As stdole.IPictureDisp
    Friend _menuPicture16 As stdole.IPictureDisp
    Friend _menuPicture17 As stdole.IPictureDisp
    Friend _menuPicture18 As stdole.IPictureDisp
    Friend _menuPicture19 As stdole.IPictureDisp
    Friend _menuPicture20 As stdole.IPictureDisp
    Friend _menuPicture21 As stdole.IPictureDisp
    Friend _menuPicture22 As stdole.IPictureDisp
    ''' <summary>
    ''' Friend, so other modules in the add-in can set or read this template.
    ''' </summary>
    Friend _wordTemplate As Word.Template

    ''' <summary>
    ''' Assigning a new button to a WithEvents field detaches the handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Private WithEvents FormulaMenu1 As CommandBarButton
    Private WithEvents FormulaMenu2a As CommandBarButton
    Private WithEvents FormulaMenu2b As CommandBarButton
    Private WithEvents FormulaMenu3a As CommandBarButton
    Private WithEvents FormulaMenu3b As CommandBarButton
    Private WithEvents FormulaMenu3c As CommandBarButton
    Private WithEvents FormulaMenu3d As CommandBarButton
    Private WithEvents FormulaMenu3e As CommandBarButton
    Private WithEvents FormulaMenu3f As CommandBarButton
    Private WithEvents FormulaMenu4 As CommandBarButton
    Private WithEvents FormulaMenu5 As CommandBarButton
    Private WithEvents FormulaMenu6 As CommandBarButton
    Private WithEvents TableMenu1 As CommandBarButton
    Private WithEvents TableMenu2 As CommandBarButton
    Private WithEvents TableMenu3a As CommandBarButton
    Private WithEvents TableMenu3b As CommandBarButton
    Private WithEvents TableMenu3c As CommandBarButton
    Private WithEvents TableMenu4 As CommandBarButton
    Private WithEvents OtherMenu1 As CommandBarButton
    Private WithEvents OtherMenu2 As CommandBarButton
    Private WithEvents OtherMenu3a As CommandBarButton
    Private WithEvents OtherMenu3b As CommandBarButton
    Private WithEvents OtherMenu3c As CommandBarButton
    Private WithEvents OtherMenu3d As CommandBarButton
    Private WithEvents OtherMenu4 As CommandBarButton
    Private WithEvents OtherMenu5 As CommandBarButton
    Private WithEvents OtherMenu6 As CommandBarButton

    ''' <summary>
    ''' Starts as True when the module initializes and changes only when code assigns it.
    ''' </summary>
    Private myFirstTime As Boolean = True
    ''' <summary>
    ''' Captured from the add-in globals once, when the module first initializes.
    ''' </summary>
    Private myApplication As Word.Application = Formula_Builder_For_Microsoft_Word_2010.Globals.ThisAddIn.Application

End Module
