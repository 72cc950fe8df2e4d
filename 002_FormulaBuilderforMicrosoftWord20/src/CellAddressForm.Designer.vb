<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CellAddressForm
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
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.TableNameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.RefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CellAddressTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonHeader2 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.AutoSize = True
        Me.KryptonPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonPanel.Controls.Add(Me.KryptonSplitContainer1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.KryptonPanel.Size = New System.Drawing.Size(219, 131)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainer1.IsSplitterFixed = True
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(7, 6)
        Me.KryptonSplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonSplitContainer1.MinimumSize = New System.Drawing.Size(205, 119)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.TableNameTextBox)
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonHeader1)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.RefreshButton)
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.CellAddressTextBox)
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.KryptonHeader2)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(205, 119)
        Me.KryptonSplitContainer1.SplitterDistance = 51
        Me.KryptonSplitContainer1.TabIndex = 0
        '
        'TableNameTextBox
        '
        Me.TableNameTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableNameTextBox.Location = New System.Drawing.Point(0, 22)
        Me.TableNameTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.TableNameTextBox.Name = "TableNameTextBox"
        Me.TableNameTextBox.ReadOnly = True
        Me.TableNameTextBox.Size = New System.Drawing.Size(205, 24)
        Me.TableNameTextBox.StateCommon.Back.Color1 = System.Drawing.SystemColors.Info
        Me.TableNameTextBox.TabIndex = 2
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(205, 22)
        Me.KryptonHeader1.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader1.TabIndex = 1
        Me.KryptonHeader1.Text = "Table Name"
        Me.KryptonHeader1.Values.Description = ""
        Me.KryptonHeader1.Values.Heading = "Table Name"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(176, 22)
        Me.RefreshButton.Margin = New System.Windows.Forms.Padding(4, 0, 4, 4)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.OverrideDefault.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.RefreshButton.OverrideDefault.Back.Color2 = System.Drawing.Color.Silver
        Me.RefreshButton.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.RefreshButton.Size = New System.Drawing.Size(29, 23)
        Me.RefreshButton.StateCommon.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.RefreshButton.StateNormal.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.RefreshButton.StateNormal.Back.Color2 = System.Drawing.Color.Silver
        Me.RefreshButton.StateNormal.Content.Padding = New System.Windows.Forms.Padding(-5, -7, -5, -5)
        Me.RefreshButton.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.Green
        Me.RefreshButton.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.RefreshButton.StateTracking.Content.Padding = New System.Windows.Forms.Padding(-5, -7, -5, -5)
        Me.RefreshButton.StateTracking.Content.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RefreshButton.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.RefreshButton.TabIndex = 7
        Me.RefreshButton.Text = "↻"
        Me.ToolTip1.SetToolTip(Me.RefreshButton, "Refresh the cell address and table name fields.")
        Me.RefreshButton.Values.ExtraText = ""
        Me.RefreshButton.Values.Image = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.RefreshButton.Values.Text = "↻"
        '
        'CellAddressTextBox
        '
        Me.CellAddressTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.CellAddressTextBox.Location = New System.Drawing.Point(0, 22)
        Me.CellAddressTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.CellAddressTextBox.Name = "CellAddressTextBox"
        Me.CellAddressTextBox.ReadOnly = True
        Me.CellAddressTextBox.Size = New System.Drawing.Size(205, 24)
        Me.CellAddressTextBox.StateCommon.Back.Color1 = System.Drawing.SystemColors.Info
        Me.CellAddressTextBox.TabIndex = 6
        '
        'KryptonHeader2
        '
        Me.KryptonHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonHeader2.MinimumSize = New System.Drawing.Size(205, 22)
        Me.KryptonHeader2.Name = "KryptonHeader2"
        Me.KryptonHeader2.Size = New System.Drawing.Size(205, 22)
        Me.KryptonHeader2.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonHeader2.TabIndex = 3
        Me.KryptonHeader2.Text = "Cell Address"
        Me.KryptonHeader2.Values.Description = ""
        Me.KryptonHeader2.Values.Heading = "Cell Address"
        Me.KryptonHeader2.Values.Image = Nothing
        '
        'CellAddressForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(219, 131)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(237, 174)
        Me.Name = "CellAddressForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Cell Address"
        Me.ToolTip1.SetToolTip(Me, "Click on a cell in your Word table.  The cell address and table name will appear " & _
                "automatically.")
        Me.TopMost = True
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel1.PerformLayout()
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel2.PerformLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents TableNameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents KryptonHeader2 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents CellAddressTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents RefreshButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
