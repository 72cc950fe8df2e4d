<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FBDefaultForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FB_TextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FADropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.ContextMenu3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Me.KryptonContextMenuItems3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
        Me.KryptonContextMenuItem17 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem21 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem22 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem15 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem16 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem13 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem14 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem20 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.FALabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FAHeadingLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FBLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FBLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FBHeadingLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonGroup6 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.FA_Radio_F = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.FA_Radio_T = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FB_DF_Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FB_NF_Label = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FB_DFDropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.ContextMenu2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem7 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem8 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem9 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem10 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem11 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem12 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.FB_NFDropDown = New ComponentFactory.Krypton.Toolkit.KryptonDropButton
        Me.ContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
        Me.KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.FB_Radio_F = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.FB_Radio_T = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.FB_CA_Radio_F = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.FB_CA_Radio_T = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Office2007BlackCustom = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        Me.Office2010BlackCustom = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        Me.SparklePurplleCustom = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup6.Panel.SuspendLayout()
        Me.KryptonGroup6.SuspendLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup3.Panel.SuspendLayout()
        Me.KryptonGroup3.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.HelpLabel)
        Me.KryptonPanel.Controls.Add(Me.FB_TextBox)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPanel.Controls.Add(Me.FADropDown)
        Me.KryptonPanel.Controls.Add(Me.FALabel1)
        Me.KryptonPanel.Controls.Add(Me.FAHeadingLabel)
        Me.KryptonPanel.Controls.Add(Me.FBLabel3)
        Me.KryptonPanel.Controls.Add(Me.FBLabel1)
        Me.KryptonPanel.Controls.Add(Me.FBHeadingLabel)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup6)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel.Controls.Add(Me.FB_DF_Label)
        Me.KryptonPanel.Controls.Add(Me.FB_NF_Label)
        Me.KryptonPanel.Controls.Add(Me.FB_DFDropDown)
        Me.KryptonPanel.Controls.Add(Me.FB_NFDropDown)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup3)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Controls.Add(Me.KryptonHeader1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(446, 237)
        Me.KryptonPanel.TabIndex = 1
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(84, 78)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(49, 16)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 89
        Me.KryptonLabel1.TabStop = False
        Me.KryptonLabel1.Values.Text = ResourceDecoder.DecryptString(708586566)
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(391, 212)
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(34, 16)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.HelpLabel, ResourceDecoder.DecryptString(708586598))
        Me.HelpLabel.Values.Text = ResourceDecoder.DecryptString(708589139)
        '
        'FB_TextBox
        '
        Me.FB_TextBox.Enabled = False
        Me.FB_TextBox.Location = New System.Drawing.Point(277, 132)
        Me.FB_TextBox.Name = "FB_TextBox"
        Me.FB_TextBox.Size = New System.Drawing.Size(146, 20)
        Me.FB_TextBox.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.FB_TextBox.StateNormal.Content.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_TextBox.TabIndex = 59
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(83, 192)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(101, 14)
        Me.KryptonLabel9.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel9.TabIndex = 87
        Me.KryptonLabel9.TabStop = False
        Me.KryptonLabel9.Values.Text = ResourceDecoder.DecryptString(708587504)
        '
        'FADropDown
        '
        Me.FADropDown.KryptonContextMenu = Me.ContextMenu3
        Me.FADropDown.Location = New System.Drawing.Point(83, 208)
        Me.FADropDown.Name = "FADropDown"
        Me.FADropDown.Size = New System.Drawing.Size(187, 20)
        Me.FADropDown.Splitter = False
        Me.FADropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FADropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FADropDown.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.FADropDown, ResourceDecoder.DecryptString(708587419))
        Me.FADropDown.Values.Text = ""
        '
        'ContextMenu3
        '
        Me.ContextMenu3.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems3})
        Me.ContextMenu3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ContextMenu3.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'FALabel1
        '
        Me.FALabel1.Location = New System.Drawing.Point(83, 176)
        Me.FALabel1.Name = "FALabel1"
        Me.FALabel1.Size = New System.Drawing.Size(83, 16)
        Me.FALabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FALabel1.TabIndex = 86
        Me.FALabel1.TabStop = False
        Me.FALabel1.Values.Text = ResourceDecoder.DecryptString(708587175)
        '
        'FAHeadingLabel
        '
        Me.FAHeadingLabel.Location = New System.Drawing.Point(83, 154)
        Me.FAHeadingLabel.Name = "FAHeadingLabel"
        Me.FAHeadingLabel.Size = New System.Drawing.Size(113, 18)
        Me.FAHeadingLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FAHeadingLabel.TabIndex = 85
        Me.FAHeadingLabel.TabStop = False
        Me.FAHeadingLabel.Values.Text = ResourceDecoder.DecryptString(708587123)
        '
        'FBLabel3
        '
        Me.FBLabel3.Location = New System.Drawing.Point(84, 100)
        Me.FBLabel3.Name = "FBLabel3"
        Me.FBLabel3.Size = New System.Drawing.Size(213, 16)
        Me.FBLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FBLabel3.TabIndex = 80
        Me.FBLabel3.TabStop = False
        Me.FBLabel3.Values.Text = ResourceDecoder.DecryptString(708586680)
        '
        'FBLabel1
        '
        Me.FBLabel1.Location = New System.Drawing.Point(84, 64)
        Me.FBLabel1.Name = "FBLabel1"
        Me.FBLabel1.Size = New System.Drawing.Size(357, 16)
        Me.FBLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FBLabel1.TabIndex = 79
        Me.FBLabel1.TabStop = False
        Me.FBLabel1.Values.Text = ResourceDecoder.DecryptString(708586718)
        '
        'FBHeadingLabel
        '
        Me.FBHeadingLabel.Location = New System.Drawing.Point(84, 43)
        Me.FBHeadingLabel.Name = "FBHeadingLabel"
        Me.FBHeadingLabel.Size = New System.Drawing.Size(101, 18)
        Me.FBHeadingLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FBHeadingLabel.TabIndex = 78
        Me.FBHeadingLabel.TabStop = False
        Me.FBHeadingLabel.Values.Text = ResourceDecoder.DecryptString(708587815)
        '
        'KryptonGroup6
        '
        Me.KryptonGroup6.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup6.Location = New System.Drawing.Point(40, 148)
        Me.KryptonGroup6.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup6.Name = "KryptonGroup6"
        '
        'KryptonGroup6.Panel
        '
        Me.KryptonGroup6.Panel.Controls.Add(Me.FA_Radio_F)
        Me.KryptonGroup6.Panel.Controls.Add(Me.FA_Radio_T)
        Me.KryptonGroup6.Size = New System.Drawing.Size(42, 24)
        Me.KryptonGroup6.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.KryptonGroup6.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup6.TabIndex = 74
        '
        'FA_Radio_F
        '
        Me.FA_Radio_F.Dock = System.Windows.Forms.DockStyle.Right
        Me.FA_Radio_F.Location = New System.Drawing.Point(22, 0)
        Me.FA_Radio_F.Name = "FA_Radio_F"
        Me.FA_Radio_F.Size = New System.Drawing.Size(18, 22)
        Me.FA_Radio_F.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.FA_Radio_F, ResourceDecoder.DecryptString(708585881))
        Me.FA_Radio_F.Values.Text = ""
        '
        'FA_Radio_T
        '
        Me.FA_Radio_T.Dock = System.Windows.Forms.DockStyle.Left
        Me.FA_Radio_T.Location = New System.Drawing.Point(0, 0)
        Me.FA_Radio_T.Name = "FA_Radio_T"
        Me.FA_Radio_T.Size = New System.Drawing.Size(18, 22)
        Me.FA_Radio_T.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.FA_Radio_T, ResourceDecoder.DecryptString(708585891))
        Me.FA_Radio_T.Values.Text = ""
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(58, 2)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonLabel7.Size = New System.Drawing.Size(20, 50)
        Me.KryptonLabel7.TabIndex = 77
        Me.KryptonLabel7.TabStop = False
        Me.KryptonLabel7.Values.Text = ResourceDecoder.DecryptString(708586870)
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(36, 5)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonLabel6.Size = New System.Drawing.Size(20, 47)
        Me.KryptonLabel6.TabIndex = 75
        Me.KryptonLabel6.TabStop = False
        Me.KryptonLabel6.Values.Text = ResourceDecoder.DecryptString(708586839)
        '
        'FB_DF_Label
        '
        Me.FB_DF_Label.Location = New System.Drawing.Point(210, 116)
        Me.FB_DF_Label.Name = "FB_DF_Label"
        Me.FB_DF_Label.Size = New System.Drawing.Size(46, 14)
        Me.FB_DF_Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_DF_Label.TabIndex = 65
        Me.FB_DF_Label.TabStop = False
        Me.FB_DF_Label.Values.Text = ResourceDecoder.DecryptString(708586456)
        '
        'FB_NF_Label
        '
        Me.FB_NF_Label.Location = New System.Drawing.Point(84, 116)
        Me.FB_NF_Label.Name = "FB_NF_Label"
        Me.FB_NF_Label.Size = New System.Drawing.Size(81, 14)
        Me.FB_NF_Label.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_NF_Label.TabIndex = 63
        Me.FB_NF_Label.TabStop = False
        Me.FB_NF_Label.Values.Text = ResourceDecoder.DecryptString(708590852)
        '
        'FB_DFDropDown
        '
        Me.FB_DFDropDown.KryptonContextMenu = Me.ContextMenu2
        Me.FB_DFDropDown.Location = New System.Drawing.Point(210, 132)
        Me.FB_DFDropDown.Name = "FB_DFDropDown"
        Me.FB_DFDropDown.Size = New System.Drawing.Size(61, 20)
        Me.FB_DFDropDown.Splitter = False
        Me.FB_DFDropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_DFDropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_DFDropDown.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.FB_DFDropDown, ResourceDecoder.DecryptString(708585642))
        Me.FB_DFDropDown.Values.Text = ""
        '
        'ContextMenu2
        '
        Me.ContextMenu2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        Me.ContextMenu2.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'FB_NFDropDown
        '
        Me.FB_NFDropDown.KryptonContextMenu = Me.ContextMenu1
        Me.FB_NFDropDown.Location = New System.Drawing.Point(84, 132)
        Me.FB_NFDropDown.Name = "FB_NFDropDown"
        Me.FB_NFDropDown.Size = New System.Drawing.Size(120, 20)
        Me.FB_NFDropDown.Splitter = False
        Me.FB_NFDropDown.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_NFDropDown.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FB_NFDropDown.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.FB_NFDropDown, ResourceDecoder.DecryptString(708585686))
        Me.FB_NFDropDown.Values.Text = ""
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems1})
        Me.ContextMenu1.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.ImageColumn = False
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.KryptonContextMenuItem5})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = ResourceDecoder.DecryptString(708589649)
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.Text = ResourceDecoder.DecryptString(708589662)
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.Text = ResourceDecoder.DecryptString(708589642)
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.Text = ResourceDecoder.DecryptString(708589693)
        '
        'KryptonContextMenuItem5
        '
        Me.KryptonContextMenuItem5.Text = ResourceDecoder.DecryptString(708589730)
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup3.Location = New System.Drawing.Point(40, 96)
        Me.KryptonGroup3.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.FB_Radio_F)
        Me.KryptonGroup3.Panel.Controls.Add(Me.FB_Radio_T)
        Me.KryptonGroup3.Size = New System.Drawing.Size(40, 24)
        Me.KryptonGroup3.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.KryptonGroup3.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup3.TabIndex = 56
        '
        'FB_Radio_F
        '
        Me.FB_Radio_F.Dock = System.Windows.Forms.DockStyle.Right
        Me.FB_Radio_F.Location = New System.Drawing.Point(20, 0)
        Me.FB_Radio_F.Name = "FB_Radio_F"
        Me.FB_Radio_F.Size = New System.Drawing.Size(18, 22)
        Me.FB_Radio_F.TabIndex = 1
        Me.FB_Radio_F.Values.Text = ""
        '
        'FB_Radio_T
        '
        Me.FB_Radio_T.Dock = System.Windows.Forms.DockStyle.Left
        Me.FB_Radio_T.Location = New System.Drawing.Point(0, 0)
        Me.FB_Radio_T.Name = "FB_Radio_T"
        Me.FB_Radio_T.Size = New System.Drawing.Size(18, 22)
        Me.FB_Radio_T.TabIndex = 0
        Me.FB_Radio_T.Values.Text = ""
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.GroupBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(40, 57)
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
        Me.KryptonGroup1.TabIndex = 55
        '
        'FB_CA_Radio_F
        '
        Me.FB_CA_Radio_F.Dock = System.Windows.Forms.DockStyle.Right
        Me.FB_CA_Radio_F.Location = New System.Drawing.Point(22, 0)
        Me.FB_CA_Radio_F.Name = "FB_CA_Radio_F"
        Me.FB_CA_Radio_F.Size = New System.Drawing.Size(18, 22)
        Me.FB_CA_Radio_F.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.FB_CA_Radio_F, ResourceDecoder.DecryptString(708585881))
        Me.FB_CA_Radio_F.Values.Text = ""
        '
        'FB_CA_Radio_T
        '
        Me.FB_CA_Radio_T.Dock = System.Windows.Forms.DockStyle.Left
        Me.FB_CA_Radio_T.Location = New System.Drawing.Point(0, 0)
        Me.FB_CA_Radio_T.Name = "FB_CA_Radio_T"
        Me.FB_CA_Radio_T.Size = New System.Drawing.Size(18, 22)
        Me.FB_CA_Radio_T.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.FB_CA_Radio_T, ResourceDecoder.DecryptString(708585891))
        Me.FB_CA_Radio_T.Values.Text = ""
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Left
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Orientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonHeader1.Size = New System.Drawing.Size(31, 237)
        Me.KryptonHeader1.TabIndex = 47
        Me.KryptonHeader1.TabStop = False
        Me.KryptonHeader1.Values.Description = ResourceDecoder.DecryptString(708580429)
        Me.KryptonHeader1.Values.Heading = ResourceDecoder.DecryptString(708589118)
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'Office2007BlackCustom
        '
        Me.Office2007BlackCustom.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.Office2007BlackCustom.LabelStyles.LabelCommon.StateCommon.LongText.Color1 = System.Drawing.Color.White
        Me.Office2007BlackCustom.LabelStyles.LabelCommon.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.Office2007BlackCustom.LabelStyles.LabelCommon.StateNormal.LongText.Color1 = System.Drawing.Color.White
        Me.Office2007BlackCustom.LabelStyles.LabelCommon.StateNormal.ShortText.Color1 = System.Drawing.Color.White
        '
        'Office2010BlackCustom
        '
        Me.Office2010BlackCustom.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.Office2010BlackCustom.LabelStyles.LabelCommon.StateCommon.LongText.Color1 = System.Drawing.Color.White
        Me.Office2010BlackCustom.LabelStyles.LabelCommon.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.Office2010BlackCustom.LabelStyles.LabelCommon.StateNormal.LongText.Color1 = System.Drawing.Color.White
        Me.Office2010BlackCustom.LabelStyles.LabelCommon.StateNormal.ShortText.Color1 = System.Drawing.Color.White
        '
        'SparklePurplleCustom
        '
        Me.SparklePurplleCustom.BasePaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparklePurple
        Me.SparklePurplleCustom.LabelStyles.LabelCommon.StateCommon.LongText.Color1 = System.Drawing.Color.White
        Me.SparklePurplleCustom.LabelStyles.LabelCommon.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        '
        'FBDefaultForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 237)
        Me.Controls.Add(Me.KryptonPanel)
        Me.MinimumSize = New System.Drawing.Size(462, 275)
        Me.Name = "FBDefaultForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = ResourceDecoder.DecryptString(708580369)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.KryptonGroup6.Panel.ResumeLayout(False)
        Me.KryptonGroup6.Panel.PerformLayout()
        CType(Me.KryptonGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup6.ResumeLayout(False)
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents ContextMenu1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ContextMenu2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem8 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem11 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem12 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FB_TextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FADropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents FALabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FAHeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FBLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FBLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FBHeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup6 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents FA_Radio_F As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FA_Radio_T As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FB_DF_Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FB_NF_Label As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FB_DFDropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents FB_NFDropDown As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents KryptonGroup3 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents FB_Radio_F As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FB_Radio_T As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents FB_CA_Radio_F As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FB_CA_Radio_T As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Office2007BlackCustom As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents Office2010BlackCustom As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents ContextMenu3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem17 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem21 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem22 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem15 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem16 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem13 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem14 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem20 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents SparklePurplleCustom As ComponentFactory.Krypton.Toolkit.KryptonPalette
End Class
