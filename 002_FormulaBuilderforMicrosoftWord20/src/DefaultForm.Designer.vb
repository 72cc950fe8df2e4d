Partial Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.GetManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me._components)
        Me.GetHeader = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.GetGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.GetRadioButton1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetRadioButton2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.GetRadioButton3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetRadioButton4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.GetRadioButton5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetRadioButton6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetDropButton1 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.GetContextMenu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.GetContextMenuItems = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.AppearanceOnItem = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.FormatOneItem = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.FormatTwoItem = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.FormatThreeItem = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.NumberOneItem = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.GetDropButton2 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.NumberMenu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.NumberMenuItems = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.TlItemOne = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.TlItemTwo = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.TlItemThree = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.TlItemFour = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.AppearanceOffItem = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemFive = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemSix = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.GetLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetDropButton3 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.GetDropButton4 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.GetLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetGroup4 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.GetRadioButton7 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetRadioButton8 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetDropButton5 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.GetDropButton6 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.GetLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetGroup5 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.GetRadioButton9 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetRadioButton10 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GetLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.TipLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetTextBox4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GetTextBox5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GetTextBox6 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GetLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetDropButton7 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.ContextMenuMain = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.ContextMenuItemsMain = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.ItemEleven = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemTwelve = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemThirteen = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemEight = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemNine = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemFourteen = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemSeven = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItemTen = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.GetLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GetTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GetTextBox2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GetTextBox3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.HelpSource = New System.Windows.Forms.HelpProvider()
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me._components)
        Me.GlobalPalette = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me._components)
        Me.PaletteTwo = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me._components)
        Me.PaletteThree = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me._components)
        CType(Me.GetGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetGroup1.Panel.SuspendLayout()
        Me.GetGroup1.SuspendLayout()
        CType(Me.GetGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetGroup2.Panel.SuspendLayout()
        Me.GetGroup2.SuspendLayout()
        CType(Me.GetGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetGroup3.Panel.SuspendLayout()
        Me.GetGroup3.SuspendLayout()
        CType(Me.GetGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetGroup4.Panel.SuspendLayout()
        Me.GetGroup4.SuspendLayout()
        CType(Me.GetGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetGroup5.Panel.SuspendLayout()
        Me.GetGroup5.SuspendLayout()
        CType(Me.GetPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GetPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'GetHeader
        '
        Me.GetHeader.Dock = System.Windows.Forms.DockStyle.Left
        Me.GetHeader.Location = New System.Drawing.Point(0, 0)
        Me.GetHeader.Name = "kheader1"
        Me.GetHeader.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.GetHeader.Size = New System.Drawing.Size(31, 388)
        Me.GetHeader.TabIndex = 1
        Me.GetHeader.TabStop = False
        Me.GetHeader.Values.Description = "GOV 3"
        Me.GetHeader.Values.Heading = "Money Income in the United States:"
        Me.GetHeader.Values.Image = Nothing
        '
        'GetGroup1
        '
        Me.GetGroup1.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetGroup1.Location = New System.Drawing.Point(40, 59)
        Me.GetGroup1.Margin = New System.Windows.Forms.Padding(0)
        Me.GetGroup1.Name = "kryptonGroup3"
        '
        'GetGroup1.Panel
        '
        Me.GetGroup1.Panel.Controls.Add(Me.GetRadioButton1)
        Me.GetGroup1.Panel.Controls.Add(Me.GetRadioButton2)
        Me.GetGroup1.Size = New System.Drawing.Size(42, 24)
        Me.GetGroup1.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.GetGroup1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetGroup1.TabIndex = 0
        '
        'GetRadioButton1
        '
        Me.GetRadioButton1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GetRadioButton1.Location = New System.Drawing.Point(22, 0)
        Me.GetRadioButton1.Name = "rbtnagent_del"
        Me.GetRadioButton1.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton1.TabIndex = 1
        Me.ToolTipHelp.SetToolTip(Me.GetRadioButton1, "Allocate Proportionately ")
        Me.GetRadioButton1.Values.Text = String.Empty
        '
        'GetRadioButton2
        '
        Me.GetRadioButton2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GetRadioButton2.Location = New System.Drawing.Point(0, 0)
        Me.GetRadioButton2.Name = "rbtnagent_def"
        Me.GetRadioButton2.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton2.TabIndex = 0
        Me.ToolTipHelp.SetToolTip(Me.GetRadioButton2, "Blank")
        Me.GetRadioButton2.Values.Text = String.Empty
        '
        'GetGroup2
        '
        Me.GetGroup2.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetGroup2.Location = New System.Drawing.Point(40, 98)
        Me.GetGroup2.Margin = New System.Windows.Forms.Padding(0)
        Me.GetGroup2.Name = "kryptonGroup4"
        '
        'GetGroup2.Panel
        '
        Me.GetGroup2.Panel.Controls.Add(Me.GetRadioButton3)
        Me.GetGroup2.Panel.Controls.Add(Me.GetRadioButton4)
        Me.GetGroup2.Size = New System.Drawing.Size(42, 24)
        Me.GetGroup2.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.GetGroup2.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetGroup2.TabIndex = 3
        '
        'GetRadioButton3
        '
        Me.GetRadioButton3.Dock = System.Windows.Forms.DockStyle.Right
        Me.GetRadioButton3.Location = New System.Drawing.Point(22, 0)
        Me.GetRadioButton3.Name = "rbtnbase_out"
        Me.GetRadioButton3.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton3.TabIndex = 1
        Me.GetRadioButton3.Values.Text = String.Empty
        '
        'GetRadioButton4
        '
        Me.GetRadioButton4.Dock = System.Windows.Forms.DockStyle.Left
        Me.GetRadioButton4.Location = New System.Drawing.Point(0, 0)
        Me.GetRadioButton4.Name = "rbtnbase_def"
        Me.GetRadioButton4.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton4.TabIndex = 0
        Me.GetRadioButton4.Values.Text = String.Empty
        '
        'GetGroup3
        '
        Me.GetGroup3.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetGroup3.Location = New System.Drawing.Point(40, 167)
        Me.GetGroup3.Margin = New System.Windows.Forms.Padding(0)
        Me.GetGroup3.Name = "kryptonGroup2"
        '
        'GetGroup3.Panel
        '
        Me.GetGroup3.Panel.Controls.Add(Me.GetRadioButton5)
        Me.GetGroup3.Panel.Controls.Add(Me.GetRadioButton6)
        Me.GetGroup3.Size = New System.Drawing.Size(42, 24)
        Me.GetGroup3.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.GetGroup3.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetGroup3.TabIndex = 10
        '
        'GetRadioButton5
        '
        Me.GetRadioButton5.Dock = System.Windows.Forms.DockStyle.Right
        Me.GetRadioButton5.Location = New System.Drawing.Point(22, 0)
        Me.GetRadioButton5.Name = "rbtngdp_gift"
        Me.GetRadioButton5.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton5.TabIndex = 1
        Me.ToolTipHelp.SetToolTip(Me.GetRadioButton5, "Allocate Proportionately ")
        Me.GetRadioButton5.Values.Text = String.Empty
        '
        'GetRadioButton6
        '
        Me.GetRadioButton6.Dock = System.Windows.Forms.DockStyle.Left
        Me.GetRadioButton6.Location = New System.Drawing.Point(0, 0)
        Me.GetRadioButton6.Name = "rbtngdp_def"
        Me.GetRadioButton6.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton6.TabIndex = 0
        Me.ToolTipHelp.SetToolTip(Me.GetRadioButton6, "Blank")
        Me.GetRadioButton6.Values.Text = String.Empty
        '
        'GetDropButton1
        '
        Me.GetDropButton1.KryptonContextMenu = Me.GetContextMenu
        Me.GetDropButton1.Location = New System.Drawing.Point(86, 134)
        Me.GetDropButton1.Name = "cboGOV3Labor"
        Me.GetDropButton1.Size = New System.Drawing.Size(120, 20)
        Me.GetDropButton1.Splitter = False
        Me.GetDropButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton1.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton1.TabIndex = 5
        Me.ToolTipHelp.SetToolTip(Me.GetDropButton1, "The definition used for ""Labor Earnings"" will determine the treatment of ""Loan Pr" & _
                "ogram Benefits""")
        Me.GetDropButton1.Values.Text = String.Empty
        '
        'GetContextMenu
        '
        Me.GetContextMenu.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.GetContextMenuItems})
        Me.GetContextMenu.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'GetContextMenuItems
        '
        Me.GetContextMenuItems.ImageColumn = False
        Me.GetContextMenuItems.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.AppearanceOnItem, Me.FormatOneItem, Me.FormatTwoItem, Me.FormatThreeItem, Me.NumberOneItem})
        '
        'AppearanceOnItem
        '
        Me.AppearanceOnItem.Text = "Deflated individual labor earnings (excl. from gifts, loan, and insurance settlem" & _
            "ents) "
        '
        'FormatOneItem
        '
        Me.FormatOneItem.Text = "After-tax labor income (OMB Appendix Table A)"
        '
        'FormatTwoItem
        '
        Me.FormatTwoItem.Text = " Labor Income (An Alternative Perspective (Appendix Table F))"
        '
        'FormatThreeItem
        '
        Me.FormatThreeItem.Text = "After-tax labor income (OMB Table A) + Deferred Labor Income (Total Social Securi" & _
            "ty Benefits)"
        '
        'NumberOneItem
        '
        Me.NumberOneItem.Text = ResourceDecoder.DecryptString(708589730)
        '
        'GetDropButton2
        '
        Me.GetDropButton2.KryptonContextMenu = Me.NumberMenu
        Me.GetDropButton2.Location = New System.Drawing.Point(212, 134)
        Me.GetDropButton2.Name = "cboGOV3Other"
        Me.GetDropButton2.Size = New System.Drawing.Size(61, 20)
        Me.GetDropButton2.Splitter = False
        Me.GetDropButton2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton2.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton2.TabIndex = 6
        Me.ToolTipHelp.SetToolTip(Me.GetDropButton2, "The definition used for ""GDP"" will determine the treatment for ""Business Loan Pro" & _
                "gram Benefits"".")
        Me.GetDropButton2.Values.Text = String.Empty
        '
        'NumberMenu
        '
        Me.NumberMenu.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.NumberMenuItems})
        Me.NumberMenu.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'NumberMenuItems
        '
        Me.NumberMenuItems.ImageColumn = False
        Me.NumberMenuItems.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.TlItemOne, Me.TlItemTwo, Me.TlItemThree, Me.TlItemFour, Me.AppearanceOffItem, Me.ItemFive, Me.ItemSix})
        '
        'TlItemOne
        '
        Me.TlItemOne.Text = ResourceDecoder.DecryptString(708590664)
        '
        'TlItemTwo
        '
        Me.TlItemTwo.Text = ResourceDecoder.DecryptString(708590626)
        '
        'TlItemThree
        '
        Me.TlItemThree.Text = ResourceDecoder.DecryptString(708591512)
        '
        'TlItemFour
        '
        Me.TlItemFour.Text = ResourceDecoder.DecryptString(708591438)
        '
        'AppearanceOffItem
        '
        Me.AppearanceOffItem.Text = ResourceDecoder.DecryptString(708591398)
        '
        'ItemFive
        '
        Me.ItemFive.Text = ResourceDecoder.DecryptString(708591263)
        '
        'ItemSix
        '
        Me.ItemSix.Text = ResourceDecoder.DecryptString(708591220)
        '
        'GetLabel1
        '
        Me.GetLabel1.Location = New System.Drawing.Point(86, 118)
        Me.GetLabel1.Name = "kryptonLabel13"
        Me.GetLabel1.Size = New System.Drawing.Size(81, 14)
        Me.GetLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel1.TabIndex = 13
        Me.GetLabel1.TabStop = False
        Me.GetLabel1.Values.Text = "Labor Earnings"
        '
        'GetLabel2
        '
        Me.GetLabel2.Location = New System.Drawing.Point(212, 118)
        Me.GetLabel2.Name = "kryptonLabel25"
        Me.GetLabel2.Size = New System.Drawing.Size(46, 14)
        Me.GetLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel2.TabIndex = 16
        Me.GetLabel2.TabStop = False
        Me.GetLabel2.Values.Text = "Other"
        '
        'GetDropButton3
        '
        Me.GetDropButton3.KryptonContextMenu = Me.GetContextMenu
        Me.GetDropButton3.Location = New System.Drawing.Point(86, 205)
        Me.GetDropButton3.Name = "Cbotgdp"
        Me.GetDropButton3.Size = New System.Drawing.Size(120, 20)
        Me.GetDropButton3.Splitter = False
        Me.GetDropButton3.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton3.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton3.TabIndex = 11
        Me.ToolTipHelp.SetToolTip(Me.GetDropButton3, "The definition used for GDP will determine the benefits treatment for Agriculture" & _
                ".")
        Me.GetDropButton3.Values.Text = String.Empty
        '
        'GetDropButton4
        '
        Me.GetDropButton4.KryptonContextMenu = Me.NumberMenu
        Me.GetDropButton4.Location = New System.Drawing.Point(212, 205)
        Me.GetDropButton4.Name = "Cbotbase"
        Me.GetDropButton4.Size = New System.Drawing.Size(61, 20)
        Me.GetDropButton4.Splitter = False
        Me.GetDropButton4.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton4.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton4.TabIndex = 12
        Me.ToolTipHelp.SetToolTip(Me.GetDropButton4, "The definition used for GDP will determine the benefits treatment for Forestry, F" & _
                "ishing, and Related Activities..")
        Me.GetDropButton4.Values.Text = String.Empty
        '
        'GetLabel3
        '
        Me.GetLabel3.Location = New System.Drawing.Point(86, 189)
        Me.GetLabel3.Name = "kryptonLabel11"
        Me.GetLabel3.Size = New System.Drawing.Size(81, 14)
        Me.GetLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel3.TabIndex = 17
        Me.GetLabel3.TabStop = False
        Me.GetLabel3.Values.Text = "Labor Earnings"
        '
        'GetLabel4
        '
        Me.GetLabel4.Location = New System.Drawing.Point(212, 189)
        Me.GetLabel4.Name = "kryptonLabel18"
        Me.GetLabel4.Size = New System.Drawing.Size(46, 14)
        Me.GetLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel4.TabIndex = 20
        Me.GetLabel4.TabStop = False
        Me.GetLabel4.Values.Text = "Other"
        '
        'GetGroup4
        '
        Me.GetGroup4.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetGroup4.Location = New System.Drawing.Point(40, 237)
        Me.GetGroup4.Margin = New System.Windows.Forms.Padding(0)
        Me.GetGroup4.Name = "kryptonGroup1"
        '
        'GetGroup4.Panel
        '
        Me.GetGroup4.Panel.Controls.Add(Me.GetRadioButton7)
        Me.GetGroup4.Panel.Controls.Add(Me.GetRadioButton8)
        Me.GetGroup4.Size = New System.Drawing.Size(42, 24)
        Me.GetGroup4.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.GetGroup4.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetGroup4.TabIndex = 20
        '
        'GetRadioButton7
        '
        Me.GetRadioButton7.Dock = System.Windows.Forms.DockStyle.Right
        Me.GetRadioButton7.Location = New System.Drawing.Point(22, 0)
        Me.GetRadioButton7.Name = "rbtnbase_del"
        Me.GetRadioButton7.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton7.TabIndex = 1
        Me.ToolTipHelp.SetToolTip(Me.GetRadioButton7, "Allocate Proportionately ")
        Me.GetRadioButton7.Values.Text = String.Empty
        '
        'GetRadioButton8
        '
        Me.GetRadioButton8.Dock = System.Windows.Forms.DockStyle.Left
        Me.GetRadioButton8.Location = New System.Drawing.Point(0, 0)
        Me.GetRadioButton8.Name = "rbtnbase_in"
        Me.GetRadioButton8.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton8.TabIndex = 0
        Me.ToolTipHelp.SetToolTip(Me.GetRadioButton8, "Blank")
        Me.GetRadioButton8.Values.Text = String.Empty
        '
        'GetDropButton5
        '
        Me.GetDropButton5.KryptonContextMenu = Me.GetContextMenu
        Me.GetDropButton5.Location = New System.Drawing.Point(86, 277)
        Me.GetDropButton5.Name = "cboMergeAgent_true"
        Me.GetDropButton5.Size = New System.Drawing.Size(120, 20)
        Me.GetDropButton5.Splitter = False
        Me.GetDropButton5.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton5.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton5.TabIndex = 21
        Me.ToolTipHelp.SetToolTip(Me.GetDropButton5, ResourceDecoder.DecryptString(708586155))
        Me.GetDropButton5.Values.Text = String.Empty
        '
        'GetDropButton6
        '
        Me.GetDropButton6.KryptonContextMenu = Me.NumberMenu
        Me.GetDropButton6.Location = New System.Drawing.Point(212, 277)
        Me.GetDropButton6.Name = "cboMergeAgent_false"
        Me.GetDropButton6.Size = New System.Drawing.Size(61, 20)
        Me.GetDropButton6.Splitter = False
        Me.GetDropButton6.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton6.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton6.TabIndex = 22
        Me.ToolTipHelp.SetToolTip(Me.GetDropButton6, ResourceDecoder.DecryptString(708586040))
        Me.GetDropButton6.Values.Text = String.Empty
        '
        'GetLabel5
        '
        Me.GetLabel5.Location = New System.Drawing.Point(86, 261)
        Me.GetLabel5.Name = "kryptonLabel30"
        Me.GetLabel5.Size = New System.Drawing.Size(81, 14)
        Me.GetLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel5.TabIndex = 24
        Me.GetLabel5.TabStop = False
        Me.GetLabel5.Values.Text = "Labor Earnings"
        '
        'GetLabel6
        '
        Me.GetLabel6.Location = New System.Drawing.Point(212, 261)
        Me.GetLabel6.Name = "kryptonLabel1"
        Me.GetLabel6.Size = New System.Drawing.Size(46, 14)
        Me.GetLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel6.TabIndex = 27
        Me.GetLabel6.TabStop = False
        Me.GetLabel6.Values.Text = "Other"
        '
        'GetLabel7
        '
        Me.GetLabel7.Location = New System.Drawing.Point(38, 6)
        Me.GetLabel7.Name = "kryptonLabel15"
        Me.GetLabel7.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.GetLabel7.Size = New System.Drawing.Size(20, 47)
        Me.GetLabel7.TabIndex = 31
        Me.GetLabel7.TabStop = False
        Me.GetLabel7.Values.Text = "Merging"
        '
        'GetLabel8
        '
        Me.GetLabel8.Location = New System.Drawing.Point(60, 3)
        Me.GetLabel8.Name = "kryptonLabel19"
        Me.GetLabel8.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.GetLabel8.Size = New System.Drawing.Size(20, 50)
        Me.GetLabel8.TabIndex = 32
        Me.GetLabel8.TabStop = False
        Me.GetLabel8.Values.Text = "General"
        '
        'GetGroup5
        '
        Me.GetGroup5.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GetGroup5.Location = New System.Drawing.Point(40, 295)
        Me.GetGroup5.Margin = New System.Windows.Forms.Padding(0)
        Me.GetGroup5.Name = "kryptonGroup11"
        '
        'GetGroup5.Panel
        '
        Me.GetGroup5.Panel.Controls.Add(Me.GetRadioButton9)
        Me.GetGroup5.Panel.Controls.Add(Me.GetRadioButton10)
        Me.GetGroup5.Size = New System.Drawing.Size(42, 24)
        Me.GetGroup5.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.GetGroup5.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.GetGroup5.TabIndex = 30
        '
        'GetRadioButton9
        '
        Me.GetRadioButton9.Dock = System.Windows.Forms.DockStyle.Right
        Me.GetRadioButton9.Location = New System.Drawing.Point(22, 0)
        Me.GetRadioButton9.Name = "rbtnMergeAgent_true"
        Me.GetRadioButton9.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton9.TabIndex = 1
        Me.ToolTipHelp.SetToolTip(Me.GetRadioButton9, "Allocate Proportionately ")
        Me.GetRadioButton9.Values.Text = String.Empty
        '
        'GetRadioButton10
        '
        Me.GetRadioButton10.Dock = System.Windows.Forms.DockStyle.Left
        Me.GetRadioButton10.Location = New System.Drawing.Point(0, 0)
        Me.GetRadioButton10.Name = "rbtnMergeAgent_false"
        Me.GetRadioButton10.Size = New System.Drawing.Size(18, 22)
        Me.GetRadioButton10.TabIndex = 0
        Me.ToolTipHelp.SetToolTip(Me.GetRadioButton10, "Blank")
        Me.GetRadioButton10.Values.Text = String.Empty
        '
        'GetLabel9
        '
        Me.GetLabel9.Location = New System.Drawing.Point(86, 45)
        Me.GetLabel9.Name = "cboMberming"
        Me.GetLabel9.Size = New System.Drawing.Size(94, 16)
        Me.GetLabel9.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel9.TabIndex = 36
        Me.GetLabel9.TabStop = False
        Me.GetLabel9.Values.Text = "For AGI Band if Unknown"
        '
        'GetLabel10
        '
        Me.GetLabel10.Location = New System.Drawing.Point(86, 66)
        Me.GetLabel10.Name = "cboMmeraging"
        Me.GetLabel10.Size = New System.Drawing.Size(391, 20)
        Me.GetLabel10.TabIndex = 37
        Me.GetLabel10.TabStop = False
        Me.GetLabel10.Values.Text = "AGI Distribution Percentage for all individuals in a record for the specific deta" & _
            "iled occupation and state"
        '
        'GetLabel11
        '
        Me.GetLabel11.Location = New System.Drawing.Point(86, 102)
        Me.GetLabel11.Name = "kryptonLabel167"
        Me.GetLabel11.Size = New System.Drawing.Size(213, 16)
        Me.GetLabel11.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel11.TabIndex = 39
        Me.GetLabel11.TabStop = False
        Me.GetLabel11.Values.Text = "produces GDP at Detailed Level"
        '
        'GetPanel
        '
        Me.GetPanel.Controls.Add(Me.TipLabel)
        Me.GetPanel.Controls.Add(Me.HelpLabel)
        Me.GetPanel.Controls.Add(Me.GetTextBox4)
        Me.GetPanel.Controls.Add(Me.GetTextBox5)
        Me.GetPanel.Controls.Add(Me.GetTextBox6)
        Me.GetPanel.Controls.Add(Me.GetLabel18)
        Me.GetPanel.Controls.Add(Me.GetDropButton7)
        Me.GetPanel.Controls.Add(Me.GetLabel17)
        Me.GetPanel.Controls.Add(Me.GetLabel15)
        Me.GetPanel.Controls.Add(Me.GetLabel16)
        Me.GetPanel.Controls.Add(Me.GetLabel14)
        Me.GetPanel.Controls.Add(Me.GetLabel12)
        Me.GetPanel.Controls.Add(Me.GetLabel13)
        Me.GetPanel.Controls.Add(Me.GetLabel11)
        Me.GetPanel.Controls.Add(Me.GetLabel10)
        Me.GetPanel.Controls.Add(Me.GetLabel9)
        Me.GetPanel.Controls.Add(Me.GetGroup5)
        Me.GetPanel.Controls.Add(Me.GetLabel8)
        Me.GetPanel.Controls.Add(Me.GetLabel7)
        Me.GetPanel.Controls.Add(Me.GetLabel6)
        Me.GetPanel.Controls.Add(Me.GetLabel5)
        Me.GetPanel.Controls.Add(Me.GetDropButton6)
        Me.GetPanel.Controls.Add(Me.GetDropButton5)
        Me.GetPanel.Controls.Add(Me.GetGroup4)
        Me.GetPanel.Controls.Add(Me.GetLabel4)
        Me.GetPanel.Controls.Add(Me.GetLabel3)
        Me.GetPanel.Controls.Add(Me.GetDropButton4)
        Me.GetPanel.Controls.Add(Me.GetDropButton3)
        Me.GetPanel.Controls.Add(Me.GetLabel2)
        Me.GetPanel.Controls.Add(Me.GetLabel1)
        Me.GetPanel.Controls.Add(Me.GetDropButton2)
        Me.GetPanel.Controls.Add(Me.GetDropButton1)
        Me.GetPanel.Controls.Add(Me.GetGroup3)
        Me.GetPanel.Controls.Add(Me.GetGroup2)
        Me.GetPanel.Controls.Add(Me.GetGroup1)
        Me.GetPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetPanel.Location = New System.Drawing.Point(0, 0)
        Me.GetPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.GetPanel.Name = ResourceDecoder.DecryptString(708583874)
        Me.GetPanel.Size = New System.Drawing.Size(446, 388)
        Me.GetPanel.TabIndex = 0
        '
        'TipLabel
        '
        Me.TipLabel.Location = New System.Drawing.Point(86, 80)
        Me.TipLabel.Name = "kryptonLabel168"
        Me.TipLabel.Size = New System.Drawing.Size(49, 16)
        Me.TipLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipLabel.TabIndex = 48
        Me.TipLabel.TabStop = False
        Me.TipLabel.Values.Text = "Definition"
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(391, 359)
        Me.HelpLabel.Name = "kryptonLabel2"
        Me.HelpLabel.Size = New System.Drawing.Size(34, 16)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 47
        Me.ToolTipHelp.SetToolTip(Me.HelpLabel, "Help")
        Me.HelpLabel.Values.Text = "HELP!"
        '
        'GetTextBox4
        '
        Me.GetTextBox4.Enabled = False
        Me.GetTextBox4.Location = New System.Drawing.Point(279, 275)
        Me.GetTextBox4.Name = "kryptonLabel10"
        Me.GetTextBox4.Size = New System.Drawing.Size(146, 20)
        Me.GetTextBox4.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.GetTextBox4.TabIndex = 23
        '
        'GetTextBox5
        '
        Me.GetTextBox5.Enabled = False
        Me.GetTextBox5.Location = New System.Drawing.Point(279, 205)
        Me.GetTextBox5.Name = "kryptonLabel6"
        Me.GetTextBox5.Size = New System.Drawing.Size(146, 20)
        Me.GetTextBox5.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.GetTextBox5.TabIndex = 13
        '
        'GetTextBox6
        '
        Me.GetTextBox6.Enabled = False
        Me.GetTextBox6.Location = New System.Drawing.Point(279, 134)
        Me.GetTextBox6.Name = "cboGdpdel"
        Me.GetTextBox6.Size = New System.Drawing.Size(146, 20)
        Me.GetTextBox6.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.GetTextBox6.StateNormal.Content.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetTextBox6.TabIndex = 7
        '
        'GetLabel18
        '
        Me.GetLabel18.Location = New System.Drawing.Point(86, 339)
        Me.GetLabel18.Name = ResourceDecoder.DecryptString(708587484)
        Me.GetLabel18.Size = New System.Drawing.Size(101, 14)
        Me.GetLabel18.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel18.TabIndex = 46
        Me.GetLabel18.TabStop = False
        Me.GetLabel18.Values.Text = ResourceDecoder.DecryptString(708587504)
        '
        'GetDropButton7
        '
        Me.GetDropButton7.KryptonContextMenu = Me.ContextMenuMain
        Me.GetDropButton7.Location = New System.Drawing.Point(86, 355)
        Me.GetDropButton7.Name = "cboBaseout"
        Me.GetDropButton7.Size = New System.Drawing.Size(187, 20)
        Me.GetDropButton7.Splitter = False
        Me.GetDropButton7.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton7.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetDropButton7.TabIndex = 31
        Me.ToolTipHelp.SetToolTip(Me.GetDropButton7, "The variables listed here are the variables that can be referenced in the merging" & _
                " loop.")
        Me.GetDropButton7.Values.Text = String.Empty
        '
        'ContextMenuMain
        '
        Me.ContextMenuMain.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.ContextMenuItemsMain})
        Me.ContextMenuMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.ContextMenuMain.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'ContextMenuItemsMain
        '
        Me.ContextMenuItemsMain.ImageColumn = False
        Me.ContextMenuItemsMain.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.ItemEleven, Me.ItemTwelve, Me.ItemThirteen, Me.ItemEight, Me.ItemNine, Me.ItemFourteen, Me.ItemSeven, Me.ItemTen})
        '
        'ItemEleven
        '
        Me.ItemEleven.Text = ResourceDecoder.DecryptString(708587330)
        '
        'ItemTwelve
        '
        Me.ItemTwelve.Text = ResourceDecoder.DecryptString(708587389)
        '
        'ItemThirteen
        '
        Me.ItemThirteen.Text = ResourceDecoder.DecryptString(708587286)
        '
        'ItemEight
        '
        Me.ItemEight.Text = ResourceDecoder.DecryptString(708587312)
        '
        'ItemNine
        '
        Me.ItemNine.Text = ResourceDecoder.DecryptString(708587307)
        '
        'ItemFourteen
        '
        Me.ItemFourteen.Text = ResourceDecoder.DecryptString(708587204)
        '
        'ItemSeven
        '
        Me.ItemSeven.Text = ResourceDecoder.DecryptString(708587262)
        '
        'ItemTen
        '
        Me.ItemTen.Text = ResourceDecoder.DecryptString(708587137)
        '
        'GetLabel17
        '
        Me.GetLabel17.Location = New System.Drawing.Point(86, 323)
        Me.GetLabel17.Name = "cboBasein"
        Me.GetLabel17.Size = New System.Drawing.Size(83, 16)
        Me.GetLabel17.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel17.TabIndex = 45
        Me.GetLabel17.TabStop = False
        Me.GetLabel17.Values.Text = "Records to Move"
        '
        'GetLabel15
        '
        Me.GetLabel15.Location = New System.Drawing.Point(86, 301)
        Me.GetLabel15.Name = "kryptonLabel22"
        Me.GetLabel15.Size = New System.Drawing.Size(113, 18)
        Me.GetLabel15.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel15.TabIndex = 44
        Me.GetLabel15.TabStop = False
        Me.GetLabel15.Values.Text = "BEA Farm Income Estimates"
        '
        'GetLabel16
        '
        Me.GetLabel16.Location = New System.Drawing.Point(86, 245)
        Me.GetLabel16.Name = ResourceDecoder.DecryptString(708587113)
        Me.GetLabel16.Size = New System.Drawing.Size(213, 16)
        Me.GetLabel16.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel16.TabIndex = 43
        Me.GetLabel16.TabStop = False
        Me.GetLabel16.Values.Text = "produces GDP at Detailed Level"
        '
        'GetLabel14
        '
        Me.GetLabel14.Location = New System.Drawing.Point(86, 225)
        Me.GetLabel14.Name = ResourceDecoder.DecryptString(708587030)
        Me.GetLabel14.Size = New System.Drawing.Size(70, 18)
        Me.GetLabel14.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel14.TabIndex = 42
        Me.GetLabel14.TabStop = False
        Me.GetLabel14.Values.Text = ResourceDecoder.DecryptString(708588633)
        '
        'GetLabel12
        '
        Me.GetLabel12.Location = New System.Drawing.Point(86, 175)
        Me.GetLabel12.Name = "btnAddGdpThen"
        Me.GetLabel12.Size = New System.Drawing.Size(213, 16)
        Me.GetLabel12.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel12.TabIndex = 41
        Me.GetLabel12.TabStop = False
        Me.GetLabel12.Values.Text = "produces GDP at Detailed Level"
        '
        'GetLabel13
        '
        Me.GetLabel13.Location = New System.Drawing.Point(86, 155)
        Me.GetLabel13.Name = "btnAddGdpIf"
        Me.GetLabel13.Size = New System.Drawing.Size(118, 18)
        Me.GetLabel13.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GetLabel13.TabIndex = 40
        Me.GetLabel13.TabStop = False
        Me.GetLabel13.Values.Text = "Business Product"
        '
        'GetTextBox1
        '
        Me.GetTextBox1.Enabled = False
        Me.GetTextBox1.Location = New System.Drawing.Point(291, 151)
        Me.GetTextBox1.Name = "txtMerging_Out"
        Me.GetTextBox1.Size = New System.Drawing.Size(170, 20)
        Me.GetTextBox1.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.GetTextBox1.TabIndex = 28
        '
        'GetTextBox2
        '
        Me.GetTextBox2.Enabled = False
        Me.GetTextBox2.Location = New System.Drawing.Point(291, 227)
        Me.GetTextBox2.Name = "txtBase_Outpce"
        Me.GetTextBox2.Size = New System.Drawing.Size(170, 20)
        Me.GetTextBox2.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.GetTextBox2.TabIndex = 29
        '
        'GetTextBox3
        '
        Me.GetTextBox3.Enabled = False
        Me.GetTextBox3.Location = New System.Drawing.Point(291, 308)
        Me.GetTextBox3.Name = "txtBase_Comment"
        Me.GetTextBox3.Size = New System.Drawing.Size(170, 20)
        Me.GetTextBox3.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.GetTextBox3.TabIndex = 30
        '
        'GlobalPalette
        '
        Me.GlobalPalette.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.GlobalPalette.LabelStyles.LabelCommon.StateCommon.LongText.Color1 = System.Drawing.Color.White
        Me.GlobalPalette.LabelStyles.LabelCommon.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.GlobalPalette.LabelStyles.LabelCommon.StateNormal.LongText.Color1 = System.Drawing.Color.White
        Me.GlobalPalette.LabelStyles.LabelCommon.StateNormal.ShortText.Color1 = System.Drawing.Color.White
        '
        'PaletteTwo
        '
        Me.PaletteTwo.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me.PaletteTwo.LabelStyles.LabelCommon.StateCommon.LongText.Color1 = System.Drawing.Color.White
        Me.PaletteTwo.LabelStyles.LabelCommon.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.PaletteTwo.LabelStyles.LabelCommon.StateNormal.LongText.Color1 = System.Drawing.Color.White
        Me.PaletteTwo.LabelStyles.LabelCommon.StateNormal.ShortText.Color1 = System.Drawing.Color.White
        '
        'PaletteThree
        '
        Me.PaletteThree.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleOrange
        Me.PaletteThree.LabelStyles.LabelCommon.StateCommon.LongText.Color1 = System.Drawing.Color.White
        Me.PaletteThree.LabelStyles.LabelCommon.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        '
        'DefaultForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 388)
        Me.Controls.Add(Me.GetHeader)
        Me.Controls.Add(Me.GetPanel)
        Me.MinimumSize = New System.Drawing.Size(462, 426)
        Me.Name = "DefaultForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "INCOME Variable: Individual Sources of Income, Aggregate AGI"
        Me.GetGroup1.Panel.ResumeLayout(False)
        Me.GetGroup1.Panel.PerformLayout()
        CType(Me.GetGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetGroup1.ResumeLayout(False)
        Me.GetGroup2.Panel.ResumeLayout(False)
        Me.GetGroup2.Panel.PerformLayout()
        CType(Me.GetGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetGroup2.ResumeLayout(False)
        Me.GetGroup3.Panel.ResumeLayout(False)
        Me.GetGroup3.Panel.PerformLayout()
        CType(Me.GetGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetGroup3.ResumeLayout(False)
        Me.GetGroup4.Panel.ResumeLayout(False)
        Me.GetGroup4.Panel.PerformLayout()
        CType(Me.GetGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetGroup4.ResumeLayout(False)
        Me.GetGroup5.Panel.ResumeLayout(False)
        Me.GetGroup5.Panel.PerformLayout()
        CType(Me.GetGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetGroup5.ResumeLayout(False)
        CType(Me.GetPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GetPanel.ResumeLayout(False)
        Me.GetPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GetManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents GetHeader As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents GetGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents GetRadioButton1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetRadioButton2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents GetRadioButton3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetRadioButton4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetGroup3 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents GetRadioButton5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetRadioButton6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetDropButton1 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents GetContextMenu As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents GetContextMenuItems As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents AppearanceOnItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FormatOneItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FormatTwoItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FormatThreeItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents NumberOneItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents GetDropButton2 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents NumberMenu As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents NumberMenuItems As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents TlItemOne As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents TlItemTwo As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents TlItemThree As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents TlItemFour As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents AppearanceOffItem As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemFive As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemSix As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents GetLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetDropButton3 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents GetDropButton4 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents GetLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetGroup4 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents GetRadioButton7 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetRadioButton8 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetDropButton5 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents GetDropButton6 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents GetLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetGroup5 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents GetRadioButton9 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetRadioButton10 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GetLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents TipLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetTextBox4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GetTextBox5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GetTextBox6 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GetLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetDropButton7 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents ContextMenuMain As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents ContextMenuItemsMain As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents ItemEleven As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemTwelve As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemThirteen As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemEight As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemNine As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemFourteen As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemSeven As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItemTen As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents GetLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GetTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GetTextBox2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GetTextBox3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents HelpSource As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GlobalPalette As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents PaletteTwo As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents PaletteThree As ComponentFactory.Krypton.Toolkit.KryptonPalette
End Class
