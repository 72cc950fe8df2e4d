<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumericFormatForm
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
        Me.components = New System.ComponentModel.Container()
        Me.NumericFormatPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.UndoButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.EnterButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.NumericFormatString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.NumFormatComboBox = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.ContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.DecimalsComboBox = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.ContextMenu2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem7 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem8 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem9 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem10 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem11 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem12 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.DecimalsLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.HelpLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.NumericFormatPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NumericFormatPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'NumericFormatPanel
        '
        Me.NumericFormatPanel.Controls.Add(Me.UndoButton1)
        Me.NumericFormatPanel.Controls.Add(Me.EnterButton)
        Me.NumericFormatPanel.Controls.Add(Me.NumericFormatString)
        Me.NumericFormatPanel.Controls.Add(Me.NumFormatComboBox)
        Me.NumericFormatPanel.Controls.Add(Me.DecimalsComboBox)
        Me.NumericFormatPanel.Controls.Add(Me.DecimalsLabel)
        Me.NumericFormatPanel.Controls.Add(Me.KryptonLabel1)
        Me.NumericFormatPanel.Controls.Add(Me.ProgressBar1)
        Me.NumericFormatPanel.Controls.Add(Me.HelpLabel)
        Me.NumericFormatPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NumericFormatPanel.Location = New System.Drawing.Point(0, 0)
        Me.NumericFormatPanel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NumericFormatPanel.Name = "NumericFormatPanel"
        Me.NumericFormatPanel.Size = New System.Drawing.Size(193, 147)
        Me.NumericFormatPanel.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.NumericFormatPanel, "Format numbers in a Word table" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "using the Numeric Formatter.")
        '
        'UndoButton1
        '
        Me.UndoButton1.Location = New System.Drawing.Point(31, 126)
        Me.UndoButton1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UndoButton1.Name = "UndoButton1"
        Me.UndoButton1.OverrideDefault.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UndoButton1.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UndoButton1.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.UndoButton1.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoButton1.Size = New System.Drawing.Size(121, 20)
        Me.UndoButton1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoButton1.StateNormal.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UndoButton1.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UndoButton1.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.UndoButton1.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoButton1.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.UndoButton1.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.UndoButton1, "Undo the last format.")
        Me.UndoButton1.Values.Text = "Undo Last Format"
        '
        'EnterButton
        '
        Me.EnterButton.Location = New System.Drawing.Point(31, 79)
        Me.EnterButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.EnterButton.Name = "EnterButton"
        Me.EnterButton.OverrideDefault.Back.Color1 = System.Drawing.Color.Green
        Me.EnterButton.OverrideDefault.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnterButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.EnterButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.Size = New System.Drawing.Size(121, 20)
        Me.EnterButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.StateNormal.Back.Color1 = System.Drawing.Color.Green
        Me.EnterButton.StateNormal.Back.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EnterButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.White
        Me.EnterButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnterButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.EnterButton.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.EnterButton, "Format the numbers in your " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selected range " & _
        " using the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "above settings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.EnterButton.Values.Text = "Format"
        '
        'NumericFormatString
        '
        Me.NumericFormatString.Enabled = False
        Me.NumericFormatString.Location = New System.Drawing.Point(11, 61)
        Me.NumericFormatString.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NumericFormatString.Name = "NumericFormatString"
        Me.NumericFormatString.Size = New System.Drawing.Size(173, 17)
        Me.NumericFormatString.StateActive.Back.Color1 = System.Drawing.SystemColors.Info
        Me.NumericFormatString.StateActive.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.StateCommon.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.StateDisabled.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.StateNormal.Content.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NumericFormatString.TabIndex = 21
        Me.NumericFormatString.TabStop = False
        '
        'NumFormatComboBox
        '
        Me.NumFormatComboBox.KryptonContextMenu = Me.ContextMenu1
        Me.NumFormatComboBox.Location = New System.Drawing.Point(11, 38)
        Me.NumFormatComboBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.NumFormatComboBox.Name = "NumFormatComboBox"
        Me.NumFormatComboBox.Size = New System.Drawing.Size(106, 20)
        Me.NumFormatComboBox.Splitter = False
        Me.NumFormatComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumFormatComboBox.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.NumFormatComboBox, "Select the numeric format" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you want for the numbers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in your selected range " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the drop-down list.")
        Me.NumFormatComboBox.Values.Text = ""
        '
        'ContextMenu1
        '
        Me.ContextMenu1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems1})
        Me.ContextMenu1.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.KryptonContextMenuItem5})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Standard"
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.Text = "Fixed"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.Text = "Currency $"
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.Text = "Percent"
        '
        'KryptonContextMenuItem5
        '
        Me.KryptonContextMenuItem5.Text = "Custom"
        '
        'DecimalsComboBox
        '
        Me.DecimalsComboBox.KryptonContextMenu = Me.ContextMenu2
        Me.DecimalsComboBox.Location = New System.Drawing.Point(122, 38)
        Me.DecimalsComboBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.DecimalsComboBox.Name = "DecimalsComboBox"
        Me.DecimalsComboBox.Size = New System.Drawing.Size(61, 20)
        Me.DecimalsComboBox.Splitter = False
        Me.DecimalsComboBox.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsComboBox.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.DecimalsComboBox, "Select the number of decimal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "places you want for the numbers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in your selected range " & _
        " from the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "drop-down list." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.DecimalsComboBox.Values.Text = ""
        '
        'ContextMenu2
        '
        Me.ContextMenu2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        Me.ContextMenu2.StateNormal.ItemTextStandard.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem6, Me.KryptonContextMenuItem7, Me.KryptonContextMenuItem8, Me.KryptonContextMenuItem9, Me.KryptonContextMenuItem10, Me.KryptonContextMenuItem11, Me.KryptonContextMenuItem12})
        '
        'KryptonContextMenuItem6
        '
        Me.KryptonContextMenuItem6.Text = "0"
        '
        'KryptonContextMenuItem7
        '
        Me.KryptonContextMenuItem7.Text = "1"
        '
        'KryptonContextMenuItem8
        '
        Me.KryptonContextMenuItem8.Text = "2"
        '
        'KryptonContextMenuItem9
        '
        Me.KryptonContextMenuItem9.Text = "3"
        '
        'KryptonContextMenuItem10
        '
        Me.KryptonContextMenuItem10.Text = "4"
        '
        'KryptonContextMenuItem11
        '
        Me.KryptonContextMenuItem11.Text = "5"
        '
        'KryptonContextMenuItem12
        '
        Me.KryptonContextMenuItem12.Text = "6"
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = False
        Me.DecimalsLabel.Location = New System.Drawing.Point(122, 25)
        Me.DecimalsLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DecimalsLabel.Name = "DecimalsLabel"
        Me.DecimalsLabel.Size = New System.Drawing.Size(54, 10)
        Me.DecimalsLabel.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.DecimalsLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimalsLabel.TabIndex = 18
        Me.DecimalsLabel.TabStop = False
        Me.DecimalsLabel.Values.Text = "Decimal"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = False
        Me.KryptonLabel1.Location = New System.Drawing.Point(11, 25)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(100, 10)
        Me.KryptonLabel1.StateCommon.Padding = New System.Windows.Forms.Padding(1, -5, -5, -5)
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 17
        Me.KryptonLabel1.TabStop = False
        Me.KryptonLabel1.Values.Text = "Numeric Format"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 103)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(176, 20)
        Me.ProgressBar1.Step = 0
        Me.ProgressBar1.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.ProgressBar1, "Displays  progress " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "formatting the selection.")
        '
        'HelpLabel
        '
        Me.HelpLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpLabel.Location = New System.Drawing.Point(154, 129)
        Me.HelpLabel.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Size = New System.Drawing.Size(34, 16)
        Me.HelpLabel.StateCommon.ShortText.Color1 = System.Drawing.Color.Blue
        Me.HelpLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.HelpLabel, "Get help on Numeric Formatter.")
        Me.HelpLabel.Values.Text = "Help"
        '
        'KryptonManager
        '
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(193, 21)
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Verdana", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.KryptonHeader1, "Format numbers in the range" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selected in your Word table.")
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Format Numbers in Table"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'HelpProvider1
        '
        '
        'NumericFormatForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(193, 147)
        Me.Controls.Add(Me.KryptonHeader1)
        Me.Controls.Add(Me.NumericFormatPanel)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MinimumSize = New System.Drawing.Size(204, 182)
        Me.Name = "NumericFormatForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StateCommon.Header.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text = "Numeric Formatter"
        Me.ToolTip1.SetToolTip(Me, "Format numbers in a Word table" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "using the Numeric Formatter.")
        Me.TopMost = True
        CType(Me.NumericFormatPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NumericFormatPanel.ResumeLayout(False)
        Me.NumericFormatPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericFormatPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents HelpLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DecimalsLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents NumFormatComboBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents DecimalsComboBox As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents NumericFormatString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents EnterButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents UndoButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
