Partial Class Ribbon1
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer.
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ribbon1))
        Dim RibbonDropDownItem1 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem2 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem3 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem4 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem5 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem6 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem7 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem8 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem9 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem10 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem11 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem12 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem13 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem14 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem15 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem16 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Dim RibbonDropDownItem17 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem
        Me.rwFinancial = Me.Factory.CreateRibbonTab
        Me.FormulaRibbonGroup = Me.Factory.CreateRibbonGroup
        Me.Box2 = Me.Factory.CreateRibbonBox
        Me.wdCellAddress = Me.Factory.CreateRibbonButton
        Me.wdFRmenu = Me.Factory.CreateRibbonButton
        Me.wdSplitFormToText = Me.Factory.CreateRibbonSplitButton
        Me.wdFTTmenu1a = Me.Factory.CreateRibbonButton
        Me.wdFTTmenu1b = Me.Factory.CreateRibbonButton
        Me.wdFTTmenu2 = Me.Factory.CreateRibbonButton
        Me.wdFTTmenu3 = Me.Factory.CreateRibbonButton
        Me.wdFTTmenu4 = Me.Factory.CreateRibbonButton
        Me.wdFTTmenu5 = Me.Factory.CreateRibbonButton
        Me.Separator1 = Me.Factory.CreateRibbonSeparator
        Me.QuickSumButton = Me.Factory.CreateRibbonButton
        Me.Separator2 = Me.Factory.CreateRibbonSeparator
        Me.Box5 = Me.Factory.CreateRibbonBox
        Me.FunctionDropDown = Me.Factory.CreateRibbonDropDown
        Me.Box1 = Me.Factory.CreateRibbonBox
        Me.NumericDropDown = Me.Factory.CreateRibbonDropDown
        Me.DecimalDropDown = Me.Factory.CreateRibbonDropDown
        Me.NumericStringBox = Me.Factory.CreateRibbonEditBox
        Me.Separator5 = Me.Factory.CreateRibbonSeparator
        Me.wdFormBuild = Me.Factory.CreateRibbonButton
        Me.Separator3 = Me.Factory.CreateRibbonSeparator
        Me.Box3 = Me.Factory.CreateRibbonBox
        Me.wdSpecialCopy = Me.Factory.CreateRibbonButton
        Me.wdSpecialPaste = Me.Factory.CreateRibbonButton
        Me.ViewFormulaButton = Me.Factory.CreateRibbonButton
        Me.TableRibbonGroup = Me.Factory.CreateRibbonGroup
        Me.wdFTWLink = Me.Factory.CreateRibbonButton
        Me.Separator4 = Me.Factory.CreateRibbonSeparator
        Me.wdFinTable = Me.Factory.CreateRibbonButton
        Me.Separator7 = Me.Factory.CreateRibbonSeparator
        Me.Box4 = Me.Factory.CreateRibbonBox
        Me.SingleUnderlineButton = Me.Factory.CreateRibbonButton
        Me.wdDblUnderline = Me.Factory.CreateRibbonButton
        Me.ClearUnderlineButton = Me.Factory.CreateRibbonButton
        Me.Separator6 = Me.Factory.CreateRibbonSeparator
        Me.wdNumFormat = Me.Factory.CreateRibbonButton
        Me.ToolsRibbonGroup = Me.Factory.CreateRibbonGroup
        Me.Box6 = Me.Factory.CreateRibbonBox
        Me.wdInsertLandscapePage = Me.Factory.CreateRibbonButton
        Me.wdInsertLine = Me.Factory.CreateRibbonButton
        Me.wdHelpOptions = Me.Factory.CreateRibbonMenu
        Me.wdFTWHelp2 = Me.Factory.CreateRibbonButton
        Me.wdFTWDefault = Me.Factory.CreateRibbonButton
        Me.wdFTWAbout = Me.Factory.CreateRibbonButton
        Me.TrialDaysButton = Me.Factory.CreateRibbonButton
        Me.BuyItButtonSmall = Me.Factory.CreateRibbonButton
        Me.HelpRibbonGroup = Me.Factory.CreateRibbonGroup
        Me.wdHelpLarge = Me.Factory.CreateRibbonSplitButton
        Me.wdFTWHelp3 = Me.Factory.CreateRibbonButton
        Me.wdFTWDefault2 = Me.Factory.CreateRibbonButton
        Me.wdFTWAbout2 = Me.Factory.CreateRibbonButton
        Me.TrialDaysButton2 = Me.Factory.CreateRibbonButton
        Me.BuyItButtonSmall2 = Me.Factory.CreateRibbonButton
        Me.BuyRibbonGroup = Me.Factory.CreateRibbonGroup
        Me.RegCodeButton = Me.Factory.CreateRibbonButton
        Me.BuyAEButton = Me.Factory.CreateRibbonButton
        Me.rwFinancial.SuspendLayout()
        Me.FormulaRibbonGroup.SuspendLayout()
        Me.Box2.SuspendLayout()
        Me.Box5.SuspendLayout()
        Me.Box1.SuspendLayout()
        Me.Box3.SuspendLayout()
        Me.TableRibbonGroup.SuspendLayout()
        Me.Box4.SuspendLayout()
        Me.ToolsRibbonGroup.SuspendLayout()
        Me.Box6.SuspendLayout()
        Me.HelpRibbonGroup.SuspendLayout()
        Me.BuyRibbonGroup.SuspendLayout()
        '
        'rwFinancial
        '
        Me.rwFinancial.Groups.Add(Me.FormulaRibbonGroup)
        Me.rwFinancial.Groups.Add(Me.TableRibbonGroup)
        Me.rwFinancial.Groups.Add(Me.ToolsRibbonGroup)
        Me.rwFinancial.Groups.Add(Me.HelpRibbonGroup)
        Me.rwFinancial.Groups.Add(Me.BuyRibbonGroup)
        Me.rwFinancial.Label = "Formula Builder"
        Me.rwFinancial.Name = "rwFinancial"
        '
        'FormulaRibbonGroup
        '
        Me.FormulaRibbonGroup.Items.Add(Me.Box2)
        Me.FormulaRibbonGroup.Items.Add(Me.Separator1)
        Me.FormulaRibbonGroup.Items.Add(Me.QuickSumButton)
        Me.FormulaRibbonGroup.Items.Add(Me.Separator2)
        Me.FormulaRibbonGroup.Items.Add(Me.Box5)
        Me.FormulaRibbonGroup.Items.Add(Me.Separator5)
        Me.FormulaRibbonGroup.Items.Add(Me.wdFormBuild)
        Me.FormulaRibbonGroup.Items.Add(Me.Separator3)
        Me.FormulaRibbonGroup.Items.Add(Me.Box3)
        Me.FormulaRibbonGroup.Label = "Formula Tools"
        Me.FormulaRibbonGroup.Name = "FormulaRibbonGroup"
        Me.FormulaRibbonGroup.Visible = False
        '
        'Box2
        '
        Me.Box2.BoxStyle = Microsoft.Office.Tools.Ribbon.RibbonBoxStyle.Vertical
        Me.Box2.Items.Add(Me.wdCellAddress)
        Me.Box2.Items.Add(Me.wdFRmenu)
        Me.Box2.Items.Add(Me.wdSplitFormToText)
        Me.Box2.Name = "Box2"
        '
        'wdCellAddress
        '
        Me.wdCellAddress.Image = My.Resources.Resources.Cell_Address_small
        Me.wdCellAddress.KeyTip = "A"
        Me.wdCellAddress.Label = "Display Cell Address"
        Me.wdCellAddress.Name = "wdCellAddress"
        Me.wdCellAddress.ScreenTip = "Display cell address"
        Me.wdCellAddress.ShowImage = True
        Me.wdCellAddress.SuperTip = "Place cursor in desired cell and click this button to display the cell address."
        '
        'wdFRmenu
        '
        Me.wdFRmenu.Image = My.Resources.Resources.Recalculate
        Me.wdFRmenu.KeyTip = "R"
        Me.wdFRmenu.Label = "Recalculate"
        Me.wdFRmenu.Name = "wdFRmenu"
        Me.wdFRmenu.ScreenTip = "Recalculate fields"
        Me.wdFRmenu.ShowImage = True
        Me.wdFRmenu.SuperTip = "Recalculate all formulas and other fields in document."
        '
        'wdSplitFormToText
        '
        Me.wdSplitFormToText.Image = My.Resources.Resources.Form_To_Text
        Me.wdSplitFormToText.Items.Add(Me.wdFTTmenu1a)
        Me.wdSplitFormToText.Items.Add(Me.wdFTTmenu1b)
        Me.wdSplitFormToText.Items.Add(Me.wdFTTmenu2)
        Me.wdSplitFormToText.Items.Add(Me.wdFTTmenu3)
        Me.wdSplitFormToText.Items.Add(Me.wdFTTmenu4)
        Me.wdSplitFormToText.Items.Add(Me.wdFTTmenu5)
        Me.wdSplitFormToText.KeyTip = "X"
        Me.wdSplitFormToText.Label = "Convert Formulas To Text"
        Me.wdSplitFormToText.Name = "wdSplitFormToText"
        Me.wdSplitFormToText.ScreenTip = "Convert formulas to text"
        Me.wdSplitFormToText.SuperTip = "Convert fields that contain formulas to text. Click on the drop down arrow to see" & _
            " specific selection options."
        '
        'wdFTTmenu1a
        '
        Me.wdFTTmenu1a.Label = "Convert Selection"
        Me.wdFTTmenu1a.Name = "wdFTTmenu1a"
        Me.wdFTTmenu1a.ScreenTip = "Convert Selection"
        Me.wdFTTmenu1a.ShowImage = True
        Me.wdFTTmenu1a.SuperTip = "Convert formulas to text in the selected range."
        '
        'wdFTTmenu1b
        '
        Me.wdFTTmenu1b.Label = "Select Cell To Convert"
        Me.wdFTTmenu1b.Name = "wdFTTmenu1b"
        Me.wdFTTmenu1b.OfficeImageId = "TableSelectCell"
        Me.wdFTTmenu1b.ScreenTip = "Select Cell To Convert"
        Me.wdFTTmenu1b.ShowImage = True
        Me.wdFTTmenu1b.SuperTip = "Converts formula in the selected cell to text."
        '
        'wdFTTmenu2
        '
        Me.wdFTTmenu2.Label = "Select Row To Convert"
        Me.wdFTTmenu2.Name = "wdFTTmenu2"
        Me.wdFTTmenu2.OfficeImageId = "TableRowSelect"
        Me.wdFTTmenu2.ScreenTip = "Select Row To Convert"
        Me.wdFTTmenu2.ShowImage = True
        Me.wdFTTmenu2.SuperTip = "Converts formulas in the row(s) of the range selected to text."
        '
        'wdFTTmenu3
        '
        Me.wdFTTmenu3.Label = "Select Column To Convert"
        Me.wdFTTmenu3.Name = "wdFTTmenu3"
        Me.wdFTTmenu3.OfficeImageId = "TableColumnSelect"
        Me.wdFTTmenu3.ScreenTip = "Select Column To Convert"
        Me.wdFTTmenu3.ShowImage = True
        Me.wdFTTmenu3.SuperTip = "Converts formulas in the column(s) of the range selected to text."
        '
        'wdFTTmenu4
        '
        Me.wdFTTmenu4.Label = "Select Table To Convert"
        Me.wdFTTmenu4.Name = "wdFTTmenu4"
        Me.wdFTTmenu4.OfficeImageId = "TableSelect"
        Me.wdFTTmenu4.ScreenTip = "Select Table To Convert"
        Me.wdFTTmenu4.ShowImage = True
        Me.wdFTTmenu4.SuperTip = "Converts formulas in the table of the range selected to text."
        '
        'wdFTTmenu5
        '
        Me.wdFTTmenu5.Label = "Select Entire Document To Convert"
        Me.wdFTTmenu5.Name = "wdFTTmenu5"
        Me.wdFTTmenu5.OfficeImageId = "SelectAll"
        Me.wdFTTmenu5.ScreenTip = "Select Entire Document To Convert"
        Me.wdFTTmenu5.ShowImage = True
        Me.wdFTTmenu5.SuperTip = "Selects the entire document and converts formulas to text."
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        '
        'QuickSumButton
        '
        Me.QuickSumButton.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.QuickSumButton.Image = My.Resources.Resources._1Click_Large
        Me.QuickSumButton.KeyTip = "1"
        Me.QuickSumButton.Label = "1 Click Formula"
        Me.QuickSumButton.Name = "QuickSumButton"
        Me.QuickSumButton.ScreenTip = "Automatically insert formula for a range of cells above or to the left."
        Me.QuickSumButton.ShowImage = True
        Me.QuickSumButton.SuperTip = resources.GetString("QuickSumButton.SuperTip")
        '
        'Separator2
        '
        Me.Separator2.Name = "Separator2"
        '
        'Box5
        '
        Me.Box5.BoxStyle = Microsoft.Office.Tools.Ribbon.RibbonBoxStyle.Vertical
        Me.Box5.Items.Add(Me.FunctionDropDown)
        Me.Box5.Items.Add(Me.Box1)
        Me.Box5.Items.Add(Me.NumericStringBox)
        Me.Box5.Name = "Box5"
        '
        'FunctionDropDown
        '
        RibbonDropDownItem1.Label = "SUM"
        RibbonDropDownItem2.Label = "AVERAGE"
        RibbonDropDownItem3.Label = "COUNT"
        RibbonDropDownItem4.Label = "MIN"
        RibbonDropDownItem5.Label = "MAX"
        Me.FunctionDropDown.Items.Add(RibbonDropDownItem1)
        Me.FunctionDropDown.Items.Add(RibbonDropDownItem2)
        Me.FunctionDropDown.Items.Add(RibbonDropDownItem3)
        Me.FunctionDropDown.Items.Add(RibbonDropDownItem4)
        Me.FunctionDropDown.Items.Add(RibbonDropDownItem5)
        Me.FunctionDropDown.KeyTip = "U"
        Me.FunctionDropDown.Label = "Function"
        Me.FunctionDropDown.Name = "FunctionDropDown"
        Me.FunctionDropDown.SizeString = "XXXXXXXX"
        Me.FunctionDropDown.SuperTip = "Choose function for 1 Click Formula"
        '
        'Box1
        '
        Me.Box1.Items.Add(Me.NumericDropDown)
        Me.Box1.Items.Add(Me.DecimalDropDown)
        Me.Box1.Name = "Box1"
        '
        'NumericDropDown
        '
        RibbonDropDownItem6.Label = "Standard"
        RibbonDropDownItem7.Label = "Fixed"
        RibbonDropDownItem8.Label = "Currency $"
        RibbonDropDownItem9.Label = "Percent"
        RibbonDropDownItem10.Label = "Custom"
        Me.NumericDropDown.Items.Add(RibbonDropDownItem6)
        Me.NumericDropDown.Items.Add(RibbonDropDownItem7)
        Me.NumericDropDown.Items.Add(RibbonDropDownItem8)
        Me.NumericDropDown.Items.Add(RibbonDropDownItem9)
        Me.NumericDropDown.Items.Add(RibbonDropDownItem10)
        Me.NumericDropDown.KeyTip = "J"
        Me.NumericDropDown.Label = " "
        Me.NumericDropDown.Name = "NumericDropDown"
        Me.NumericDropDown.SizeString = "XXXXXXXXXX"
        Me.NumericDropDown.SuperTip = "Select a numeric format for 1 Click Formula"
        '
        'DecimalDropDown
        '
        RibbonDropDownItem11.Label = "0"
        RibbonDropDownItem12.Label = "1"
        RibbonDropDownItem13.Label = "2"
        RibbonDropDownItem14.Label = "3"
        RibbonDropDownItem15.Label = "4"
        RibbonDropDownItem16.Label = "5"
        RibbonDropDownItem17.Label = "6"
        Me.DecimalDropDown.Items.Add(RibbonDropDownItem11)
        Me.DecimalDropDown.Items.Add(RibbonDropDownItem12)
        Me.DecimalDropDown.Items.Add(RibbonDropDownItem13)
        Me.DecimalDropDown.Items.Add(RibbonDropDownItem14)
        Me.DecimalDropDown.Items.Add(RibbonDropDownItem15)
        Me.DecimalDropDown.Items.Add(RibbonDropDownItem16)
        Me.DecimalDropDown.Items.Add(RibbonDropDownItem17)
        Me.DecimalDropDown.KeyTip = "K"
        Me.DecimalDropDown.Label = " "
        Me.DecimalDropDown.Name = "DecimalDropDown"
        Me.DecimalDropDown.SizeString = "X"
        Me.DecimalDropDown.SuperTip = "Select the number of decimal places for 1 Click Formula"
        '
        'NumericStringBox
        '
        Me.NumericStringBox.Enabled = False
        Me.NumericStringBox.KeyTip = "Q"
        Me.NumericStringBox.Label = " "
        Me.NumericStringBox.Name = "NumericStringBox"
        Me.NumericStringBox.SizeString = "XXXXXXXXXXXXXXXXXXX|"
        Me.NumericStringBox.Text = Nothing
        '
        'Separator5
        '
        Me.Separator5.Name = "Separator5"
        '
        'wdFormBuild
        '
        Me.wdFormBuild.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.wdFormBuild.Image = My.Resources.Resources.Formula_Builder_Large
        Me.wdFormBuild.KeyTip = "F"
        Me.wdFormBuild.Label = "Formula Builder"
        Me.wdFormBuild.Name = "wdFormBuild"
        Me.wdFormBuild.ScreenTip = "Build formula"
        Me.wdFormBuild.ShowImage = True
        Me.wdFormBuild.SuperTip = "Build custom formulas using common Excel functions for insertion in a table cell." & _
            " Edit existing formulas too.  Double-click a cell to add it to the formula windo" & _
            "w."
        '
        'Separator3
        '
        Me.Separator3.Name = "Separator3"
        '
        'Box3
        '
        Me.Box3.BoxStyle = Microsoft.Office.Tools.Ribbon.RibbonBoxStyle.Vertical
        Me.Box3.Items.Add(Me.wdSpecialCopy)
        Me.Box3.Items.Add(Me.wdSpecialPaste)
        Me.Box3.Items.Add(Me.ViewFormulaButton)
        Me.Box3.Name = "Box3"
        '
        'wdSpecialCopy
        '
        Me.wdSpecialCopy.Image = My.Resources.Resources.Copy_small
        Me.wdSpecialCopy.KeyTip = "C"
        Me.wdSpecialCopy.Label = "Formula Plus Copy"
        Me.wdSpecialCopy.Name = "wdSpecialCopy"
        Me.wdSpecialCopy.ScreenTip = "Copy formulas and more"
        Me.wdSpecialCopy.ShowImage = True
        Me.wdSpecialCopy.SuperTip = "Copy a formula or a range of cells containing formulas in a Word table and preser" & _
            "ve relative cell addresses using the ‘Formula Plus Paste’ option."
        '
        'wdSpecialPaste
        '
        Me.wdSpecialPaste.Image = My.Resources.Resources.Paste_small
        Me.wdSpecialPaste.KeyTip = "P"
        Me.wdSpecialPaste.Label = "Formula Plus Paste"
        Me.wdSpecialPaste.Name = "wdSpecialPaste"
        Me.wdSpecialPaste.ScreenTip = "Paste formulas and more"
        Me.wdSpecialPaste.ShowImage = True
        Me.wdSpecialPaste.SuperTip = "Paste a formula for a cell or range of cells in a Word table and preserve relativ" & _
            "e cell addresses when the ‘Formula Plus Copy’ option is used."
        '
        'ViewFormulaButton
        '
        Me.ViewFormulaButton.Image = My.Resources.Resources.Formula_Viewer_small
        Me.ViewFormulaButton.KeyTip = "V"
        Me.ViewFormulaButton.Label = "Formula Viewer"
        Me.ViewFormulaButton.Name = "ViewFormulaButton"
        Me.ViewFormulaButton.ScreenTip = "View a formula"
        Me.ViewFormulaButton.ShowImage = True
        Me.ViewFormulaButton.SuperTip = "View a formula and highlight cells included in the formula for visual confirmatio" & _
            "n."
        '
        'TableRibbonGroup
        '
        Me.TableRibbonGroup.Items.Add(Me.wdFTWLink)
        Me.TableRibbonGroup.Items.Add(Me.Separator4)
        Me.TableRibbonGroup.Items.Add(Me.wdFinTable)
        Me.TableRibbonGroup.Items.Add(Me.Separator7)
        Me.TableRibbonGroup.Items.Add(Me.Box4)
        Me.TableRibbonGroup.Items.Add(Me.Separator6)
        Me.TableRibbonGroup.Items.Add(Me.wdNumFormat)
        Me.TableRibbonGroup.Label = "Financial Table Tools"
        Me.TableRibbonGroup.Name = "TableRibbonGroup"
        Me.TableRibbonGroup.Visible = False
        '
        'wdFTWLink
        '
        Me.wdFTWLink.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.wdFTWLink.Image = My.Resources.Resources.Table_Link_Large
        Me.wdFTWLink.KeyTip = "L"
        Me.wdFTWLink.Label = "Table Link"
        Me.wdFTWLink.Name = "wdFTWLink"
        Me.wdFTWLink.ScreenTip = "Link to numbers in a Word table cell."
        Me.wdFTWLink.ShowImage = True
        Me.wdFTWLink.SuperTip = "Insert a link to a table cell anywhere in the same document. The destination may " & _
            "be in another table or the text of the document."
        '
        'Separator4
        '
        Me.Separator4.Name = "Separator4"
        '
        'wdFinTable
        '
        Me.wdFinTable.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.wdFinTable.Image = My.Resources.Resources.Table_Builder_Large
        Me.wdFinTable.KeyTip = "T"
        Me.wdFinTable.Label = "Financial Table Builder"
        Me.wdFinTable.Name = "wdFinTable"
        Me.wdFinTable.ScreenTip = "Build a table for financila data."
        Me.wdFinTable.ShowImage = True
        Me.wdFinTable.SuperTip = "Insert a custom table pre-formatted for common financial table needs."
        '
        'Separator7
        '
        Me.Separator7.Name = "Separator7"
        '
        'Box4
        '
        Me.Box4.BoxStyle = Microsoft.Office.Tools.Ribbon.RibbonBoxStyle.Vertical
        Me.Box4.Items.Add(Me.SingleUnderlineButton)
        Me.Box4.Items.Add(Me.wdDblUnderline)
        Me.Box4.Items.Add(Me.ClearUnderlineButton)
        Me.Box4.Name = "Box4"
        '
        'SingleUnderlineButton
        '
        Me.SingleUnderlineButton.Image = My.Resources.Resources.Single_Underline_small
        Me.SingleUnderlineButton.KeyTip = "S"
        Me.SingleUnderlineButton.Label = "Single Underline"
        Me.SingleUnderlineButton.Name = "SingleUnderlineButton"
        Me.SingleUnderlineButton.ScreenTip = "Single Underline"
        Me.SingleUnderlineButton.ShowImage = True
        Me.SingleUnderlineButton.SuperTip = "Add a single border underline to the bottom of a cell or range of cells."
        '
        'wdDblUnderline
        '
        Me.wdDblUnderline.Image = My.Resources.Resources.Double_Underline_small
        Me.wdDblUnderline.KeyTip = "D"
        Me.wdDblUnderline.Label = "Double Underline"
        Me.wdDblUnderline.Name = "wdDblUnderline"
        Me.wdDblUnderline.ScreenTip = "Double Underline"
        Me.wdDblUnderline.ShowImage = True
        Me.wdDblUnderline.SuperTip = "Add a double border underline to the bottom of a cell or range of cells."
        '
        'ClearUnderlineButton
        '
        Me.ClearUnderlineButton.Image = My.Resources.Resources.Clear_Underline_small
        Me.ClearUnderlineButton.KeyTip = "Z"
        Me.ClearUnderlineButton.Label = "Clear Underline"
        Me.ClearUnderlineButton.Name = "ClearUnderlineButton"
        Me.ClearUnderlineButton.ScreenTip = "Clear Underline"
        Me.ClearUnderlineButton.ShowImage = True
        Me.ClearUnderlineButton.SuperTip = "Clear border underline for a cell or range of cells."
        '
        'Separator6
        '
        Me.Separator6.Name = "Separator6"
        '
        'wdNumFormat
        '
        Me.wdNumFormat.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.wdNumFormat.Image = My.Resources.Resources.Numeric_Formatter_Large
        Me.wdNumFormat.KeyTip = "N"
        Me.wdNumFormat.Label = "Numeric Formatter"
        Me.wdNumFormat.Name = "wdNumFormat"
        Me.wdNumFormat.ScreenTip = "Format numbers in a Word table"
        Me.wdNumFormat.ShowImage = True
        Me.wdNumFormat.SuperTip = "Format numbers in a cell or range of cells."
        '
        'ToolsRibbonGroup
        '
        Me.ToolsRibbonGroup.Items.Add(Me.Box6)
        Me.ToolsRibbonGroup.Label = "Other Tools"
        Me.ToolsRibbonGroup.Name = "ToolsRibbonGroup"
        Me.ToolsRibbonGroup.Visible = False
        '
        'Box6
        '
        Me.Box6.BoxStyle = Microsoft.Office.Tools.Ribbon.RibbonBoxStyle.Vertical
        Me.Box6.Items.Add(Me.wdInsertLandscapePage)
        Me.Box6.Items.Add(Me.wdInsertLine)
        Me.Box6.Items.Add(Me.wdHelpOptions)
        Me.Box6.Name = "Box6"
        '
        'wdInsertLandscapePage
        '
        Me.wdInsertLandscapePage.Image = My.Resources.Resources.Insert_Landscape
        Me.wdInsertLandscapePage.KeyTip = "G"
        Me.wdInsertLandscapePage.Label = "Insert Landscape Page"
        Me.wdInsertLandscapePage.Name = "wdInsertLandscapePage"
        Me.wdInsertLandscapePage.ScreenTip = "Insert landscape page"
        Me.wdInsertLandscapePage.ShowImage = True
        Me.wdInsertLandscapePage.SuperTip = "Insert a landscape page in between two portrait pages."
        '
        'wdInsertLine
        '
        Me.wdInsertLine.Image = My.Resources.Resources.Insert_Line
        Me.wdInsertLine.KeyTip = "I"
        Me.wdInsertLine.Label = "Insert Line Above Table"
        Me.wdInsertLine.Name = "wdInsertLine"
        Me.wdInsertLine.ScreenTip = "Insert Line Above Table"
        Me.wdInsertLine.ShowImage = True
        Me.wdInsertLine.SuperTip = "Insert a line above a table at the top of the document. This is handy if you inse" & _
            "rt a table at the first line of the document and later decide to add text above " & _
            "it."
        '
        'wdHelpOptions
        '
        Me.wdHelpOptions.Items.Add(Me.wdFTWHelp2)
        Me.wdHelpOptions.Items.Add(Me.wdFTWDefault)
        Me.wdHelpOptions.Items.Add(Me.wdFTWAbout)
        Me.wdHelpOptions.Items.Add(Me.TrialDaysButton)
        Me.wdHelpOptions.Items.Add(Me.BuyItButtonSmall)
        Me.wdHelpOptions.KeyTip = "O"
        Me.wdHelpOptions.Label = "FRT Help/Other"
        Me.wdHelpOptions.Name = "wdHelpOptions"
        Me.wdHelpOptions.OfficeImageId = "ContentsAndIndex"
        Me.wdHelpOptions.ScreenTip = "Get help, change defaults and more"
        Me.wdHelpOptions.ShowImage = True
        Me.wdHelpOptions.SuperTip = "Get Help for Formula Builder. Change default settings. Also buy a license or addi" & _
            "tional licenses now."
        '
        'wdFTWHelp2
        '
        Me.wdFTWHelp2.Image = My.Resources.Resources.Help_small
        Me.wdFTWHelp2.KeyTip = "H"
        Me.wdFTWHelp2.Label = "Formula Builder Help"
        Me.wdFTWHelp2.Name = "wdFTWHelp2"
        Me.wdFTWHelp2.ScreenTip = "Formula Builder Help"
        Me.wdFTWHelp2.ShowImage = True
        Me.wdFTWHelp2.SuperTip = "Formula Builder Help"
        '
        'wdFTWDefault
        '
        Me.wdFTWDefault.Image = My.Resources.Resources.Default_small
        Me.wdFTWDefault.KeyTip = "D"
        Me.wdFTWDefault.Label = "Default Settings"
        Me.wdFTWDefault.Name = "wdFTWDefault"
        Me.wdFTWDefault.ShowImage = True
        '
        'wdFTWAbout
        '
        Me.wdFTWAbout.Image = My.Resources.Resources.About_small
        Me.wdFTWAbout.KeyTip = "A"
        Me.wdFTWAbout.Label = "About"
        Me.wdFTWAbout.Name = "wdFTWAbout"
        Me.wdFTWAbout.OfficeImageId = "AcceptInvitation"
        Me.wdFTWAbout.ScreenTip = "About Financial Reporting Toolkit"
        Me.wdFTWAbout.ShowImage = True
        Me.wdFTWAbout.SuperTip = "About Financial Reporting Toolkit"
        '
        'TrialDaysButton
        '
        Me.TrialDaysButton.Image = My.Resources.Resources.Trial_Days_small
        Me.TrialDaysButton.KeyTip = "R"
        Me.TrialDaysButton.Label = "Display Trial Days Remaining"
        Me.TrialDaysButton.Name = "TrialDaysButton"
        Me.TrialDaysButton.ShowImage = True
        Me.TrialDaysButton.Visible = False
        '
        'BuyItButtonSmall
        '
        Me.BuyItButtonSmall.Image = My.Resources.Resources.Buy_Small
        Me.BuyItButtonSmall.KeyTip = "B"
        Me.BuyItButtonSmall.Label = "Purchase Additional Licenses"
        Me.BuyItButtonSmall.Name = "BuyItButtonSmall"
        Me.BuyItButtonSmall.ScreenTip = "Buy License(s) for FRT Accounting Edition"
        Me.BuyItButtonSmall.ShowImage = True
        Me.BuyItButtonSmall.SuperTip = "Buy License(s) for FRT Accounting Edition"
        '
        'HelpRibbonGroup
        '
        Me.HelpRibbonGroup.Items.Add(Me.wdHelpLarge)
        Me.HelpRibbonGroup.Label = "Other"
        Me.HelpRibbonGroup.Name = "HelpRibbonGroup"
        Me.HelpRibbonGroup.Visible = False
        '
        'wdHelpLarge
        '
        Me.wdHelpLarge.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.wdHelpLarge.Image = My.Resources.Resources.Help_Large
        Me.wdHelpLarge.Items.Add(Me.wdFTWHelp3)
        Me.wdHelpLarge.Items.Add(Me.wdFTWDefault2)
        Me.wdHelpLarge.Items.Add(Me.wdFTWAbout2)
        Me.wdHelpLarge.Items.Add(Me.TrialDaysButton2)
        Me.wdHelpLarge.Items.Add(Me.BuyItButtonSmall2)
        Me.wdHelpLarge.KeyTip = "H"
        Me.wdHelpLarge.Label = "FRT Help/Other"
        Me.wdHelpLarge.Name = "wdHelpLarge"
        Me.wdHelpLarge.OfficeImageId = "ContentsAndIndex"
        Me.wdHelpLarge.ScreenTip = "Get help, change defaults and more"
        Me.wdHelpLarge.SuperTip = "Get Help for Formula Builder. Change default settings. Also buy a license or addi" & _
            "tional licenses now."
        '
        'wdFTWHelp3
        '
        Me.wdFTWHelp3.Image = My.Resources.Resources.Help_small
        Me.wdFTWHelp3.Label = "Formula Builder Help"
        Me.wdFTWHelp3.Name = "wdFTWHelp3"
        Me.wdFTWHelp3.ScreenTip = "Formula Builder Help"
        Me.wdFTWHelp3.ShowImage = True
        Me.wdFTWHelp3.SuperTip = "Formula Builder Help"
        '
        'wdFTWDefault2
        '
        Me.wdFTWDefault2.Image = My.Resources.Resources.Default_small
        Me.wdFTWDefault2.Label = "Default Settings"
        Me.wdFTWDefault2.Name = "wdFTWDefault2"
        Me.wdFTWDefault2.ShowImage = True
        '
        'wdFTWAbout2
        '
        Me.wdFTWAbout2.Image = My.Resources.Resources.About_small
        Me.wdFTWAbout2.Label = "About"
        Me.wdFTWAbout2.Name = "wdFTWAbout2"
        Me.wdFTWAbout2.OfficeImageId = "AcceptInvitation"
        Me.wdFTWAbout2.ScreenTip = "About Financial Reporting Toolkit"
        Me.wdFTWAbout2.ShowImage = True
        Me.wdFTWAbout2.SuperTip = "About Financial Reporting Toolkit"
        '
        'TrialDaysButton2
        '
        Me.TrialDaysButton2.Image = My.Resources.Resources.Trial_Days_small
        Me.TrialDaysButton2.Label = "Display Trial Days Remaining"
        Me.TrialDaysButton2.Name = "TrialDaysButton2"
        Me.TrialDaysButton2.ShowImage = True
        Me.TrialDaysButton2.Visible = False
        '
        'BuyItButtonSmall2
        '
        Me.BuyItButtonSmall2.Image = My.Resources.Resources.Buy_Small
        Me.BuyItButtonSmall2.Label = "Purchase Additional Licenses"
        Me.BuyItButtonSmall2.Name = "BuyItButtonSmall2"
        Me.BuyItButtonSmall2.ScreenTip = "Buy License(s) for FRT Accounting Edition"
        Me.BuyItButtonSmall2.ShowImage = True
        Me.BuyItButtonSmall2.SuperTip = "Buy License(s) for FRT Accounting Edition"
        '
        'BuyRibbonGroup
        '
        Me.BuyRibbonGroup.Items.Add(Me.RegCodeButton)
        Me.BuyRibbonGroup.Items.Add(Me.BuyAEButton)
        Me.BuyRibbonGroup.Label = "Purchase License(s)"
        Me.BuyRibbonGroup.Name = "BuyRibbonGroup"
        '
        'RegCodeButton
        '
        Me.RegCodeButton.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.RegCodeButton.Image = My.Resources.Resources.Reg_Code_Large
        Me.RegCodeButton.KeyTip = "E"
        Me.RegCodeButton.Label = "Enter Registration Code"
        Me.RegCodeButton.Name = "RegCodeButton"
        Me.RegCodeButton.ScreenTip = "Enter registration code"
        Me.RegCodeButton.ShowImage = True
        '
        'BuyAEButton
        '
        Me.BuyAEButton.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.BuyAEButton.Image = My.Resources.Resources.Buy_Large
        Me.BuyAEButton.KeyTip = "BUY"
        Me.BuyAEButton.Label = "Buy Formula Builder"
        Me.BuyAEButton.Name = "BuyAEButton"
        Me.BuyAEButton.ScreenTip = "Buy Formula Builder"
        Me.BuyAEButton.ShowImage = True
        Me.BuyAEButton.SuperTip = "Connects to a web site where you can purchase licenses for Formula Builder."
        '
        'Ribbon1
        '
        Me.Name = "Ribbon1"
        Me.RibbonType = "Microsoft.Word.Document"
        Me.Tabs.Add(Me.rwFinancial)
        Me.rwFinancial.ResumeLayout(False)
        Me.rwFinancial.PerformLayout()
        Me.FormulaRibbonGroup.ResumeLayout(False)
        Me.FormulaRibbonGroup.PerformLayout()
        Me.Box2.ResumeLayout(False)
        Me.Box2.PerformLayout()
        Me.Box5.ResumeLayout(False)
        Me.Box5.PerformLayout()
        Me.Box1.ResumeLayout(False)
        Me.Box1.PerformLayout()
        Me.Box3.ResumeLayout(False)
        Me.Box3.PerformLayout()
        Me.TableRibbonGroup.ResumeLayout(False)
        Me.TableRibbonGroup.PerformLayout()
        Me.Box4.ResumeLayout(False)
        Me.Box4.PerformLayout()
        Me.ToolsRibbonGroup.ResumeLayout(False)
        Me.ToolsRibbonGroup.PerformLayout()
        Me.Box6.ResumeLayout(False)
        Me.Box6.PerformLayout()
        Me.HelpRibbonGroup.ResumeLayout(False)
        Me.HelpRibbonGroup.PerformLayout()
        Me.BuyRibbonGroup.ResumeLayout(False)
        Me.BuyRibbonGroup.PerformLayout()

    End Sub

    Friend WithEvents rwFinancial As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents FormulaRibbonGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Box2 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents wdCellAddress As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFRmenu As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdSplitFormToText As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents wdFTTmenu1a As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTTmenu1b As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTTmenu2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTTmenu3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTTmenu4 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTTmenu5 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator1 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents QuickSumButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator2 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents Box5 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents FunctionDropDown As Microsoft.Office.Tools.Ribbon.RibbonDropDown
    Friend WithEvents Box1 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents NumericDropDown As Microsoft.Office.Tools.Ribbon.RibbonDropDown
    Friend WithEvents DecimalDropDown As Microsoft.Office.Tools.Ribbon.RibbonDropDown
    Friend WithEvents NumericStringBox As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents Separator5 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents wdFormBuild As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator3 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents Box3 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents wdSpecialCopy As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdSpecialPaste As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ViewFormulaButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TableRibbonGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents wdFTWLink As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator4 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents wdFinTable As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator7 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents Box4 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents SingleUnderlineButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdDblUnderline As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ClearUnderlineButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator6 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents wdNumFormat As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents ToolsRibbonGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Box6 As Microsoft.Office.Tools.Ribbon.RibbonBox
    Friend WithEvents wdInsertLandscapePage As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdInsertLine As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdHelpOptions As Microsoft.Office.Tools.Ribbon.RibbonMenu
    Friend WithEvents wdFTWHelp2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTWDefault As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTWAbout As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TrialDaysButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BuyItButtonSmall As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents HelpRibbonGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents wdHelpLarge As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents wdFTWHelp3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTWDefault2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents wdFTWAbout2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents TrialDaysButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BuyItButtonSmall2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BuyRibbonGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents RegCodeButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BuyAEButton As Microsoft.Office.Tools.Ribbon.RibbonButton

End Class
