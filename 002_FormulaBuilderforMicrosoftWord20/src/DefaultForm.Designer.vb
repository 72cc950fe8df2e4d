Partial Class DefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me._components)
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.FB_CA_Radio_F = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.FB_CA_Radio_T = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.FB_Radio_F = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.FB_Radio_T = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.NF_Radio_F = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.NF_Radio_T = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.FB_NFDropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.FB_DFDropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonContextMenu2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem7 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem8 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem9 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem10 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem11 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem12 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.FB_NF_Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FB_DF_Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NF_NFDropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.NF_DFDropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.NF_NF_Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NF_DF_Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup4 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.TL_Radio_F = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.TL_Radio_T = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.TL_NFDropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.TL_DFDropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.TL_NF_Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TL_DF_Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup5 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.FA_Radio_F = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.FA_Radio_T = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.TipLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TL_TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.NF_TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.FB_TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FADropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.KryptonContextMenu3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem17 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem21 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem22 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem15 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem16 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem13 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem14 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem20 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.HelpSource = New System.Windows.Forms.HelpProvider()
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me._components)
        Me.GlobalPalette = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me._components)
        Me.PaletteTwo = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me._components)
        Me.PaletteThree = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me._components)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup3.Panel.SuspendLayout()
        Me.KryptonGroup3.SuspendLayout()
        CType(Me.KryptonGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup4.Panel.SuspendLayout()
        Me.KryptonGroup4.SuspendLayout()
        CType(Me.KryptonGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup5.Panel.SuspendLayout()
        Me.KryptonGroup5.SuspendLayout()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonHeader1.Size = New System.Drawing.Size(31, 388)
        Me.KryptonHeader1.TabIndex = 1
        Me.KryptonHeader1.TabStop = False
        Me.KryptonHeader1.Values.Description = "GOV 3"
        Me.KryptonHeader1.Values.Heading = "Money Income in the United States:"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(40, 59)
        Me.KryptonGroup1.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.FB_CA_Radio_F)
        Me.KryptonGroup1.Panel.Controls.Add(Me.FB_CA_Radio_T)
        Me.KryptonGroup1.Size = New System.Drawing.Size(42, 24)
        Me.KryptonGroup1.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.TabIndex = 0
        '
        'FB_CA_Radio_F
        '
        Me.FB_CA_Radio_F.Dock = System.Windows.Forms.DockStyle.Right
        Me.FB_CA_Radio_F.Location = New System.Drawing.Point(22, 0)
        Me.FB_CA_Radio_F.Name = "FB_CA_Radio_F"
        Me.FB_CA_Radio_F.Size = New System.Drawing.Size(18, 22)
        Me.FB_CA_Radio_F.TabIndex = 1
        Me.ToolTipHelp.SetToolTip(Me.FB_CA_Radio_F, "Allocate Proportionately ")
        Me.FB_CA_Radio_F.Values.Text = String.Empty
        '
        'FB_CA_Radio_T
        '
        Me.FB_CA_Radio_T.Dock = System.Windows.Forms.DockStyle.Left
        Me.FB_CA_Radio_T.Location = New System.Drawing.Point(0, 0)
        Me.FB_CA_Radio_T.Name = "FB_CA_Radio_T"
        Me.FB_CA_Radio_T.Size = New System.Drawing.Size(18, 22)
        Me.FB_CA_Radio_T.TabIndex = 0
        Me.ToolTipHelp.SetToolTip(Me.FB_CA_Radio_T, "Blank")
        Me.FB_CA_Radio_T.Values.Text = String.Empty
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup2.Location = New System.Drawing.Point(40, 98)
        Me.KryptonGroup2.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.FB_Radio_F)
        Me.KryptonGroup2.Panel.Controls.Add(Me.FB_Radio_T)
        Me.KryptonGroup2.Size = New System.Drawing.Size(42, 24)
        Me.KryptonGroup2.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.KryptonGroup2.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup2.TabIndex = 3
        '
        'FB_Radio_F
        '
        Me.FB_Radio_F.Dock = System.Windows.Forms.DockStyle.Right
        Me.FB_Radio_F.Location = New System.Drawing.Point(22, 0)
        Me.FB_Radio_F.Name = "FB_Radio_F"
        Me.FB_Radio_F.Size = New System.Drawing.Size(18, 22)
        Me.FB_Radio_F.TabIndex = 1
        Me.FB_Radio_F.Values.Text = String.Empty
        '
        'FB_Radio_T
        '
        Me.FB_Radio_T.Dock = System.Windows.Forms.DockStyle.Left
        Me.FB_Radio_T.Location = New System.Drawing.Point(0, 0)
        Me.FB_Radio_T.Name = "FB_Radio_T"
        Me.FB_Radio_T.Size = New System.Drawing.Size(18, 22)
        Me.FB_Radio_T.TabIndex = 0
        Me.FB_Radio_T.Values.Text = String.Empty
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup3.Location = New System.Drawing.Point(40, 167)
        Me.KryptonGroup3.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.NF_Radio_F)
        Me.KryptonGroup3.Panel.Controls.Add(Me.NF_Radio_T)
        Me.KryptonGroup3.Size = New System.Drawing.Size(42, 24)
        Me.KryptonGroup3.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.KryptonGroup3.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup3.TabIndex = 10
        '
        'NF_Radio_F
        '
        Me.NF_Radio_F.Dock = System.Windows.Forms.DockStyle.Right
        Me.NF_Radio_F.Location = New System.Drawing.Point(22, 0)
        Me.NF_Radio_F.Name = "NF_Radio_F"
        Me.NF_Radio_F.Size = New System.Drawing.Size(18, 22)
        Me.NF_Radio_F.TabIndex = 1
        Me.ToolTipHelp.SetToolTip(Me.NF_Radio_F, "Allocate Proportionately ")
        Me.NF_Radio_F.Values.Text = String.Empty
        '
        'NF_Radio_T
        '
        Me.NF_Radio_T.Dock = System.Windows.Forms.DockStyle.Left
        Me.NF_Radio_T.Location = New System.Drawing.Point(0, 0)
        Me.NF_Radio_T.Name = "NF_Radio_T"
        Me.NF_Radio_T.Size = New System.Drawing.Size(18, 22)
        Me.NF_Radio_T.TabIndex = 0
        Me.ToolTipHelp.SetToolTip(Me.NF_Radio_T, "Blank")
        Me.NF_Radio_T.Values.Text = String.Empty
        '
        'FB_NFDropDown
        '
        Me.FB_NFDropDown.KryptonContextMenu = Me.KryptonContextMenu1
        Me.FB_NFDropDown.Location = New System.Drawing.Point(86, 134)
        Me.FB_NFDropDown.Name = "FB_NFDropDown"
        Me.FB_NFDropDown.Size = New System.Drawing.Size(120, 20)
        Me.FB_NFDropDown.Splitter = False
        Me.FB_NFDropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_NFDropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_NFDropDown.TabIndex = 5
        Me.ToolTipHelp.SetToolTip(Me.FB_NFDropDown, "The definition used for ""Labor Earnings"" will determine the treatment of ""Loan Pr" & _
                "ogram Benefits""")
        Me.FB_NFDropDown.Values.Text = String.Empty
        '
        'KryptonContextMenu1
        '
        Me.KryptonContextMenu1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems1})
        Me.KryptonContextMenu1.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.ImageColumn = False
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.KryptonContextMenuItem5})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Deflated individual labor earnings (excl. from gifts, loan, and insurance settlem" & _
            "ents) "
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.Text = "After-tax labor income (OMB Appendix Table A)"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.Text = " Labor Income (An Alternative Perspective (Appendix Table F))"
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.Text = "After-tax labor income (OMB Table A) + Deferred Labor Income (Total Social Securi" & _
            "ty Benefits)"
        '
        'KryptonContextMenuItem5
        '
        Me.KryptonContextMenuItem5.Text = ResourceDecoder.DecryptString(708589730)
        '
        'FB_DFDropDown
        '
        Me.FB_DFDropDown.KryptonContextMenu = Me.KryptonContextMenu2
        Me.FB_DFDropDown.Location = New System.Drawing.Point(212, 134)
        Me.FB_DFDropDown.Name = "FB_DFDropDown"
        Me.FB_DFDropDown.Size = New System.Drawing.Size(61, 20)
        Me.FB_DFDropDown.Splitter = False
        Me.FB_DFDropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_DFDropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_DFDropDown.TabIndex = 6
        Me.ToolTipHelp.SetToolTip(Me.FB_DFDropDown, "The definition used for ""GDP"" will determine the treatment for ""Business Loan Pro" & _
                "gram Benefits"".")
        Me.FB_DFDropDown.Values.Text = String.Empty
        '
        'KryptonContextMenu2
        '
        Me.KryptonContextMenu2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        Me.KryptonContextMenu2.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.ImageColumn = False
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem6, Me.KryptonContextMenuItem7, Me.KryptonContextMenuItem8, Me.KryptonContextMenuItem9, Me.KryptonContextMenuItem10, Me.KryptonContextMenuItem11, Me.KryptonContextMenuItem12})
        '
        'KryptonContextMenuItem6
        '
        Me.KryptonContextMenuItem6.Text = ResourceDecoder.DecryptString(708590664)
        '
        'KryptonContextMenuItem7
        '
        Me.KryptonContextMenuItem7.Text = ResourceDecoder.DecryptString(708590626)
        '
        'KryptonContextMenuItem8
        '
        Me.KryptonContextMenuItem8.Text = ResourceDecoder.DecryptString(708591512)
        '
        'KryptonContextMenuItem9
        '
        Me.KryptonContextMenuItem9.Text = ResourceDecoder.DecryptString(708591438)
        '
        'KryptonContextMenuItem10
        '
        Me.KryptonContextMenuItem10.Text = ResourceDecoder.DecryptString(708591398)
        '
        'KryptonContextMenuItem11
        '
        Me.KryptonContextMenuItem11.Text = ResourceDecoder.DecryptString(708591263)
        '
        'KryptonContextMenuItem12
        '
        Me.KryptonContextMenuItem12.Text = ResourceDecoder.DecryptString(708591220)
        '
        'FB_NF_Label
        '
        Me.FB_NF_Label.Location = New System.Drawing.Point(86, 118)
        Me.FB_NF_Label.Name = "FB_NF_Label"
        Me.FB_NF_Label.Size = New System.Drawing.Size(81, 14)
        Me.FB_NF_Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_NF_Label.TabIndex = 13
        Me.FB_NF_Label.TabStop = False
        Me.FB_NF_Label.Values.Text = "Labor Earnings"
        '
        'FB_DF_Label
        '
        Me.FB_DF_Label.Location = New System.Drawing.Point(212, 118)
        Me.FB_DF_Label.Name = "FB_DF_Label"
        Me.FB_DF_Label.Size = New System.Drawing.Size(46, 14)
        Me.FB_DF_Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_DF_Label.TabIndex = 16
        Me.FB_DF_Label.TabStop = False
        Me.FB_DF_Label.Values.Text = "Other"
        '
        'NF_NFDropDown
        '
        Me.NF_NFDropDown.KryptonContextMenu = Me.KryptonContextMenu1
        Me.NF_NFDropDown.Location = New System.Drawing.Point(86, 205)
        Me.NF_NFDropDown.Name = "NF_NFDropDown"
        Me.NF_NFDropDown.Size = New System.Drawing.Size(120, 20)
        Me.NF_NFDropDown.Splitter = False
        Me.NF_NFDropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NF_NFDropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NF_NFDropDown.TabIndex = 11
        Me.ToolTipHelp.SetToolTip(Me.NF_NFDropDown, "The definition used for GDP will determine the benefits treatment for Agriculture" & _
                ".")
        Me.NF_NFDropDown.Values.Text = String.Empty
        '
        'NF_DFDropDown
        '
        Me.NF_DFDropDown.KryptonContextMenu = Me.KryptonContextMenu2
        Me.NF_DFDropDown.Location = New System.Drawing.Point(212, 205)
        Me.NF_DFDropDown.Name = "NF_DFDropDown"
        Me.NF_DFDropDown.Size = New System.Drawing.Size(61, 20)
        Me.NF_DFDropDown.Splitter = False
        Me.NF_DFDropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NF_DFDropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NF_DFDropDown.TabIndex = 12
        Me.ToolTipHelp.SetToolTip(Me.NF_DFDropDown, "The definition used for GDP will determine the benefits treatment for Forestry, F" & _
                "ishing, and Related Activities..")
        Me.NF_DFDropDown.Values.Text = String.Empty
        '
        'NF_NF_Label
        '
        Me.NF_NF_Label.Location = New System.Drawing.Point(86, 189)
        Me.NF_NF_Label.Name = "NF_NF_Label"
        Me.NF_NF_Label.Size = New System.Drawing.Size(81, 14)
        Me.NF_NF_Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NF_NF_Label.TabIndex = 17
        Me.NF_NF_Label.TabStop = False
        Me.NF_NF_Label.Values.Text = "Labor Earnings"
        '
        'NF_DF_Label
        '
        Me.NF_DF_Label.Location = New System.Drawing.Point(212, 189)
        Me.NF_DF_Label.Name = "NF_DF_Label"
        Me.NF_DF_Label.Size = New System.Drawing.Size(46, 14)
        Me.NF_DF_Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NF_DF_Label.TabIndex = 20
        Me.NF_DF_Label.TabStop = False
        Me.NF_DF_Label.Values.Text = "Other"
        '
        'KryptonGroup4
        '
        Me.KryptonGroup4.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup4.Location = New System.Drawing.Point(40, 237)
        Me.KryptonGroup4.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup4.Name = "KryptonGroup4"
        '
        'KryptonGroup4.Panel
        '
        Me.KryptonGroup4.Panel.Controls.Add(Me.TL_Radio_F)
        Me.KryptonGroup4.Panel.Controls.Add(Me.TL_Radio_T)
        Me.KryptonGroup4.Size = New System.Drawing.Size(42, 24)
        Me.KryptonGroup4.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.KryptonGroup4.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup4.TabIndex = 20
        '
        'TL_Radio_F
        '
        Me.TL_Radio_F.Dock = System.Windows.Forms.DockStyle.Right
        Me.TL_Radio_F.Location = New System.Drawing.Point(22, 0)
        Me.TL_Radio_F.Name = "TL_Radio_F"
        Me.TL_Radio_F.Size = New System.Drawing.Size(18, 22)
        Me.TL_Radio_F.TabIndex = 1
        Me.ToolTipHelp.SetToolTip(Me.TL_Radio_F, "Allocate Proportionately ")
        Me.TL_Radio_F.Values.Text = String.Empty
        '
        'TL_Radio_T
        '
        Me.TL_Radio_T.Dock = System.Windows.Forms.DockStyle.Left
        Me.TL_Radio_T.Location = New System.Drawing.Point(0, 0)
        Me.TL_Radio_T.Name = "TL_Radio_T"
        Me.TL_Radio_T.Size = New System.Drawing.Size(18, 22)
        Me.TL_Radio_T.TabIndex = 0
        Me.ToolTipHelp.SetToolTip(Me.TL_Radio_T, "Blank")
        Me.TL_Radio_T.Values.Text = String.Empty
        '
        'TL_NFDropDown
        '
        Me.TL_NFDropDown.KryptonContextMenu = Me.KryptonContextMenu1
        Me.TL_NFDropDown.Location = New System.Drawing.Point(86, 277)
        Me.TL_NFDropDown.Name = "TL_NFDropDown"
        Me.TL_NFDropDown.Size = New System.Drawing.Size(120, 20)
        Me.TL_NFDropDown.Splitter = False
        Me.TL_NFDropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TL_NFDropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TL_NFDropDown.TabIndex = 21
        Me.ToolTipHelp.SetToolTip(Me.TL_NFDropDown, ResourceDecoder.DecryptString(708586155))
        Me.TL_NFDropDown.Values.Text = String.Empty
        '
        'TL_DFDropDown
        '
        Me.TL_DFDropDown.KryptonContextMenu = Me.KryptonContextMenu2
        Me.TL_DFDropDown.Location = New System.Drawing.Point(212, 277)
        Me.TL_DFDropDown.Name = "TL_DFDropDown"
        Me.TL_DFDropDown.Size = New System.Drawing.Size(61, 20)
        Me.TL_DFDropDown.Splitter = False
        Me.TL_DFDropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TL_DFDropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TL_DFDropDown.TabIndex = 22
        Me.ToolTipHelp.SetToolTip(Me.TL_DFDropDown, ResourceDecoder.DecryptString(708586040))
        Me.TL_DFDropDown.Values.Text = String.Empty
        '
        'TL_NF_Label
        '
        Me.TL_NF_Label.Location = New System.Drawing.Point(86, 261)
        Me.TL_NF_Label.Name = "TL_NF_Label"
        Me.TL_NF_Label.Size = New System.Drawing.Size(81, 14)
        Me.TL_NF_Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TL_NF_Label.TabIndex = 24
        Me.TL_NF_Label.TabStop = False
        Me.TL_NF_Label.Values.Text = "Labor Earnings"
        '
        'TL_DF_Label
        '
        Me.TL_DF_Label.Location = New System.Drawing.Point(212, 261)
        Me.TL_DF_Label.Name = "TL_DF_Label"
        Me.TL_DF_Label.Size = New System.Drawing.Size(46, 14)
        Me.TL_DF_Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TL_DF_Label.TabIndex = 27
        Me.TL_DF_Label.TabStop = False
        Me.TL_DF_Label.Values.Text = "Other"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(38, 6)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonLabel7.Size = New System.Drawing.Size(20, 47)
        Me.KryptonLabel7.TabIndex = 31
        Me.KryptonLabel7.TabStop = False
        Me.KryptonLabel7.Values.Text = "Merging"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(60, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonLabel8.Size = New System.Drawing.Size(20, 50)
        Me.KryptonLabel8.TabIndex = 32
        Me.KryptonLabel8.TabStop = False
        Me.KryptonLabel8.Values.Text = "General"
        '
        'KryptonGroup5
        '
        Me.KryptonGroup5.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup5.Location = New System.Drawing.Point(40, 295)
        Me.KryptonGroup5.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup5.Name = "KryptonGroup5"
        '
        'KryptonGroup5.Panel
        '
        Me.KryptonGroup5.Panel.Controls.Add(Me.FA_Radio_F)
        Me.KryptonGroup5.Panel.Controls.Add(Me.FA_Radio_T)
        Me.KryptonGroup5.Size = New System.Drawing.Size(42, 24)
        Me.KryptonGroup5.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.KryptonGroup5.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup5.TabIndex = 30
        '
        'FA_Radio_F
        '
        Me.FA_Radio_F.Dock = System.Windows.Forms.DockStyle.Right
        Me.FA_Radio_F.Location = New System.Drawing.Point(22, 0)
        Me.FA_Radio_F.Name = "FA_Radio_F"
        Me.FA_Radio_F.Size = New System.Drawing.Size(18, 22)
        Me.FA_Radio_F.TabIndex = 1
        Me.ToolTipHelp.SetToolTip(Me.FA_Radio_F, "Allocate Proportionately ")
        Me.FA_Radio_F.Values.Text = String.Empty
        '
        'FA_Radio_T
        '
        Me.FA_Radio_T.Dock = System.Windows.Forms.DockStyle.Left
        Me.FA_Radio_T.Location = New System.Drawing.Point(0, 0)
        Me.FA_Radio_T.Name = "FA_Radio_T"
        Me.FA_Radio_T.Size = New System.Drawing.Size(18, 22)
        Me.FA_Radio_T.TabIndex = 0
        Me.ToolTipHelp.SetToolTip(Me.FA_Radio_T, "Blank")
        Me.FA_Radio_T.Values.Text = String.Empty
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(86, 45)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(94, 16)
        Me.KryptonLabel9.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel9.TabIndex = 36
        Me.KryptonLabel9.TabStop = False
        Me.KryptonLabel9.Values.Text = "For AGI Band if Unknown"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(86, 66)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(391, 20)
        Me.KryptonLabel10.TabIndex = 37
        Me.KryptonLabel10.TabStop = False
        Me.KryptonLabel10.Values.Text = "AGI Distribution Percentage for all individuals in a record for the specific deta" & _
            "iled occupation and state"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(86, 102)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(213, 16)
        Me.KryptonLabel11.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel11.TabIndex = 39
        Me.KryptonLabel11.TabStop = False
        Me.KryptonLabel11.Values.Text = "produces GDP at Detailed Level"
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.TipLabel)
        Me.KryptonPanel.Controls.Add(Me.HelpLabel)
        Me.KryptonPanel.Controls.Add(Me.TL_TextBox)
        Me.KryptonPanel.Controls.Add(Me.NF_TextBox)
        Me.KryptonPanel.Controls.Add(Me.FB_TextBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel18)
        Me.KryptonPanel.Controls.Add(Me.FADropDown)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel17)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel16)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup5)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel.Controls.Add(Me.TL_DF_Label)
        Me.KryptonPanel.Controls.Add(Me.TL_NF_Label)
        Me.KryptonPanel.Controls.Add(Me.TL_DFDropDown)
        Me.KryptonPanel.Controls.Add(Me.TL_NFDropDown)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup4)
        Me.KryptonPanel.Controls.Add(Me.NF_DF_Label)
        Me.KryptonPanel.Controls.Add(Me.NF_NF_Label)
        Me.KryptonPanel.Controls.Add(Me.NF_DFDropDown)
        Me.KryptonPanel.Controls.Add(Me.NF_NFDropDown)
        Me.KryptonPanel.Controls.Add(Me.FB_DF_Label)
        Me.KryptonPanel.Controls.Add(Me.FB_NF_Label)
        Me.KryptonPanel.Controls.Add(Me.FB_DFDropDown)
        Me.KryptonPanel.Controls.Add(Me.FB_NFDropDown)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup3)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup2)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonPanel.Name = ResourceDecoder.DecryptString(708583874)
        Me.KryptonPanel.Size = New System.Drawing.Size(446, 388)
        Me.KryptonPanel.TabIndex = 0
        '
        'TipLabel
        '
        Me.TipLabel.Location = New System.Drawing.Point(86, 80)
        Me.TipLabel.Name = "TipLabel"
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
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(34, 16)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 47
        Me.ToolTipHelp.SetToolTip(Me.HelpLabel, "Help")
        Me.HelpLabel.Values.Text = "HELP!"
        '
        'TL_TextBox
        '
        Me.TL_TextBox.Enabled = False
        Me.TL_TextBox.Location = New System.Drawing.Point(279, 275)
        Me.TL_TextBox.Name = "TL_TextBox"
        Me.TL_TextBox.Size = New System.Drawing.Size(146, 20)
        Me.TL_TextBox.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.TL_TextBox.TabIndex = 23
        '
        'NF_TextBox
        '
        Me.NF_TextBox.Enabled = False
        Me.NF_TextBox.Location = New System.Drawing.Point(279, 205)
        Me.NF_TextBox.Name = "NF_TextBox"
        Me.NF_TextBox.Size = New System.Drawing.Size(146, 20)
        Me.NF_TextBox.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.NF_TextBox.TabIndex = 13
        '
        'FB_TextBox
        '
        Me.FB_TextBox.Enabled = False
        Me.FB_TextBox.Location = New System.Drawing.Point(279, 134)
        Me.FB_TextBox.Name = "FB_TextBox"
        Me.FB_TextBox.Size = New System.Drawing.Size(146, 20)
        Me.FB_TextBox.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.FB_TextBox.StateNormal.Content.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_TextBox.TabIndex = 7
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(86, 339)
        Me.KryptonLabel18.Name = ResourceDecoder.DecryptString(708587484)
        Me.KryptonLabel18.Size = New System.Drawing.Size(101, 14)
        Me.KryptonLabel18.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel18.TabIndex = 46
        Me.KryptonLabel18.TabStop = False
        Me.KryptonLabel18.Values.Text = ResourceDecoder.DecryptString(708587504)
        '
        'FADropDown
        '
        Me.FADropDown.KryptonContextMenu = Me.KryptonContextMenu3
        Me.FADropDown.Location = New System.Drawing.Point(86, 355)
        Me.FADropDown.Name = "FADropDown"
        Me.FADropDown.Size = New System.Drawing.Size(187, 20)
        Me.FADropDown.Splitter = False
        Me.FADropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FADropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FADropDown.TabIndex = 31
        Me.ToolTipHelp.SetToolTip(Me.FADropDown, "The variables listed here are the variables that can be referenced in the merging" & _
                " loop.")
        Me.FADropDown.Values.Text = String.Empty
        '
        'KryptonContextMenu3
        '
        Me.KryptonContextMenu3.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems3})
        Me.KryptonContextMenu3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.KryptonContextMenu3.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'KryptonContextMenuItems3
        '
        Me.KryptonContextMenuItems3.ImageColumn = False
        Me.KryptonContextMenuItems3.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem17, Me.KryptonContextMenuItem21, Me.KryptonContextMenuItem22, Me.KryptonContextMenuItem15, Me.KryptonContextMenuItem16, Me.KryptonContextMenuItem13, Me.KryptonContextMenuItem14, Me.KryptonContextMenuItem20})
        '
        'KryptonContextMenuItem17
        '
        Me.KryptonContextMenuItem17.Text = ResourceDecoder.DecryptString(708587330)
        '
        'KryptonContextMenuItem21
        '
        Me.KryptonContextMenuItem21.Text = ResourceDecoder.DecryptString(708587389)
        '
        'KryptonContextMenuItem22
        '
        Me.KryptonContextMenuItem22.Text = ResourceDecoder.DecryptString(708587286)
        '
        'KryptonContextMenuItem15
        '
        Me.KryptonContextMenuItem15.Text = ResourceDecoder.DecryptString(708587312)
        '
        'KryptonContextMenuItem16
        '
        Me.KryptonContextMenuItem16.Text = ResourceDecoder.DecryptString(708587307)
        '
        'KryptonContextMenuItem13
        '
        Me.KryptonContextMenuItem13.Text = ResourceDecoder.DecryptString(708587204)
        '
        'KryptonContextMenuItem14
        '
        Me.KryptonContextMenuItem14.Text = ResourceDecoder.DecryptString(708587262)
        '
        'KryptonContextMenuItem20
        '
        Me.KryptonContextMenuItem20.Text = ResourceDecoder.DecryptString(708587137)
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(86, 323)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(83, 16)
        Me.KryptonLabel17.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel17.TabIndex = 45
        Me.KryptonLabel17.TabStop = False
        Me.KryptonLabel17.Values.Text = "Records to Move"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(86, 301)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(113, 18)
        Me.KryptonLabel15.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel15.TabIndex = 44
        Me.KryptonLabel15.TabStop = False
        Me.KryptonLabel15.Values.Text = "BEA Farm Income Estimates"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(86, 245)
        Me.KryptonLabel16.Name = ResourceDecoder.DecryptString(708587113)
        Me.KryptonLabel16.Size = New System.Drawing.Size(213, 16)
        Me.KryptonLabel16.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel16.TabIndex = 43
        Me.KryptonLabel16.TabStop = False
        Me.KryptonLabel16.Values.Text = "produces GDP at Detailed Level"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(86, 225)
        Me.KryptonLabel14.Name = ResourceDecoder.DecryptString(708587030)
        Me.KryptonLabel14.Size = New System.Drawing.Size(70, 18)
        Me.KryptonLabel14.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel14.TabIndex = 42
        Me.KryptonLabel14.TabStop = False
        Me.KryptonLabel14.Values.Text = ResourceDecoder.DecryptString(708588633)
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(86, 175)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(213, 16)
        Me.KryptonLabel12.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel12.TabIndex = 41
        Me.KryptonLabel12.TabStop = False
        Me.KryptonLabel12.Values.Text = "produces GDP at Detailed Level"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(86, 155)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(118, 18)
        Me.KryptonLabel13.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel13.TabIndex = 40
        Me.KryptonLabel13.TabStop = False
        Me.KryptonLabel13.Values.Text = "Business Product"
        '
        'KryptonTextBox1
        '
        Me.KryptonTextBox1.Enabled = False
        Me.KryptonTextBox1.Location = New System.Drawing.Point(291, 151)
        Me.KryptonTextBox1.Name = "KryptonTextBox1"
        Me.KryptonTextBox1.Size = New System.Drawing.Size(170, 20)
        Me.KryptonTextBox1.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.KryptonTextBox1.TabIndex = 28
        '
        'KryptonTextBox2
        '
        Me.KryptonTextBox2.Enabled = False
        Me.KryptonTextBox2.Location = New System.Drawing.Point(291, 227)
        Me.KryptonTextBox2.Name = "KryptonTextBox2"
        Me.KryptonTextBox2.Size = New System.Drawing.Size(170, 20)
        Me.KryptonTextBox2.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.KryptonTextBox2.TabIndex = 29
        '
        'KryptonTextBox3
        '
        Me.KryptonTextBox3.Enabled = False
        Me.KryptonTextBox3.Location = New System.Drawing.Point(291, 308)
        Me.KryptonTextBox3.Name = "KryptonTextBox3"
        Me.KryptonTextBox3.Size = New System.Drawing.Size(170, 20)
        Me.KryptonTextBox3.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.KryptonTextBox3.TabIndex = 30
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
        Me.Controls.Add(Me.KryptonHeader1)
        Me.Controls.Add(Me.KryptonPanel)
        Me.MinimumSize = New System.Drawing.Size(462, 426)
        Me.Name = "DefaultForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "INCOME Variable: Individual Sources of Income, Aggregate AGI"
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.ResumeLayout(False)
        Me.KryptonGroup4.Panel.ResumeLayout(False)
        Me.KryptonGroup4.Panel.PerformLayout()
        CType(Me.KryptonGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup4.ResumeLayout(False)
        Me.KryptonGroup5.Panel.ResumeLayout(False)
        Me.KryptonGroup5.Panel.PerformLayout()
        CType(Me.KryptonGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup5.ResumeLayout(False)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents FB_CA_Radio_F As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FB_CA_Radio_T As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents FB_Radio_F As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FB_Radio_T As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonGroup3 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents NF_Radio_F As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents NF_Radio_T As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FB_NFDropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents KryptonContextMenu1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FB_DFDropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents KryptonContextMenu2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem8 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem11 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem12 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents FB_NF_Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FB_DF_Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NF_NFDropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents NF_DFDropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents NF_NF_Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NF_DF_Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup4 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents TL_Radio_F As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents TL_Radio_T As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents TL_NFDropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TL_DFDropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents TL_NF_Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TL_DF_Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup5 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents FA_Radio_F As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FA_Radio_T As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents TipLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TL_TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents NF_TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents FB_TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FADropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents KryptonContextMenu3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem17 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem21 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem22 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem15 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem16 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem13 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem14 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem20 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents HelpSource As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GlobalPalette As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents PaletteTwo As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents PaletteThree As ComponentFactory.Krypton.Toolkit.KryptonPalette
End Class
