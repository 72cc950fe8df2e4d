<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm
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
        Me.WordEditionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.WordVersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SerialNoLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BLSWebSiteLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FRTWebSiteLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProdNameLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.WordEditionLabel)
        Me.KryptonPanel.Controls.Add(Me.WordVersionLabel)
        Me.KryptonPanel.Controls.Add(Me.SerialNoLabel)
        Me.KryptonPanel.Controls.Add(Me.BLSWebSiteLabel)
        Me.KryptonPanel.Controls.Add(Me.FRTWebSiteLabel)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.ProdNameLabel)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(330, 246)
        Me.KryptonPanel.TabIndex = 0
        '
        'WordEditionLabel
        '
        Me.WordEditionLabel.AutoSize = False
        Me.WordEditionLabel.Location = New System.Drawing.Point(3, 74)
        Me.WordEditionLabel.Name = "WordEditionLabel"
        Me.WordEditionLabel.Size = New System.Drawing.Size(315, 23)
        Me.WordEditionLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WordEditionLabel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.WordEditionLabel.TabIndex = 9
        Me.WordEditionLabel.TabStop = False
        Me.WordEditionLabel.Values.Text = "Accounting Edition"
        '
        'WordVersionLabel
        '
        Me.WordVersionLabel.AutoSize = False
        Me.WordVersionLabel.Location = New System.Drawing.Point(3, 100)
        Me.WordVersionLabel.Name = "WordVersionLabel"
        Me.WordVersionLabel.Size = New System.Drawing.Size(315, 22)
        Me.WordVersionLabel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.WordVersionLabel.TabIndex = 8
        Me.WordVersionLabel.TabStop = False
        Me.WordVersionLabel.Values.Text = " Version - 3.0.0"
        '
        'SerialNoLabel
        '
        Me.SerialNoLabel.AutoSize = False
        Me.SerialNoLabel.Location = New System.Drawing.Point(3, 215)
        Me.SerialNoLabel.Name = "SerialNoLabel"
        Me.SerialNoLabel.Size = New System.Drawing.Size(315, 22)
        Me.SerialNoLabel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.SerialNoLabel.TabIndex = 7
        Me.SerialNoLabel.TabStop = False
        Me.SerialNoLabel.Values.Text = "Serial No -  XXXXX-00000000-XXXXX-X"
        '
        'BLSWebSiteLabel
        '
        Me.BLSWebSiteLabel.AutoSize = False
        Me.BLSWebSiteLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BLSWebSiteLabel.Location = New System.Drawing.Point(3, 192)
        Me.BLSWebSiteLabel.Name = "BLSWebSiteLabel"
        Me.BLSWebSiteLabel.Size = New System.Drawing.Size(315, 22)
        Me.BLSWebSiteLabel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.BLSWebSiteLabel.TabIndex = 6
        Me.BLSWebSiteLabel.TabStop = False
        Me.BLSWebSiteLabel.Values.Text = "http://www.publisher.example"
        '
        'FRTWebSiteLabel
        '
        Me.FRTWebSiteLabel.AutoSize = False
        Me.FRTWebSiteLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FRTWebSiteLabel.Location = New System.Drawing.Point(3, 169)
        Me.FRTWebSiteLabel.Name = "FRTWebSiteLabel"
        Me.FRTWebSiteLabel.Size = New System.Drawing.Size(315, 22)
        Me.FRTWebSiteLabel.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.FRTWebSiteLabel.TabIndex = 5
        Me.FRTWebSiteLabel.TabStop = False
        Me.FRTWebSiteLabel.Values.Text = "http://www.product.example"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.AutoSize = False
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 146)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(315, 22)
        Me.KryptonLabel2.StateNormal.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel2.TabIndex = 4
        Me.KryptonLabel2.TabStop = False
        Me.KryptonLabel2.Values.Text = "all rights reserved"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = False
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 123)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(324, 22)
        Me.KryptonLabel1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel1.TabIndex = 3
        Me.KryptonLabel1.TabStop = False
        Me.KryptonLabel1.Values.Text = "Copyright (c) 2007 - 2010 Example Publisher"
        '
        'ProdNameLabel
        '
        Me.ProdNameLabel.AutoSize = False
        Me.ProdNameLabel.Location = New System.Drawing.Point(3, 51)
        Me.ProdNameLabel.Name = "ProdNameLabel"
        Me.ProdNameLabel.Size = New System.Drawing.Size(315, 23)
        Me.ProdNameLabel.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProdNameLabel.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.ProdNameLabel.TabIndex = 1
        Me.ProdNameLabel.TabStop = False
        Me.ProdNameLabel.Values.Text = "Formula Builder for Microsoft Word"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = Global.Formula_Builder_For_Microsoft_Word_2010.My.Resources.Resources.FiancialReportingToolkit14pt
        Me.PictureBox1.Location = New System.Drawing.Point(89, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(163, 34)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'AboutForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 246)
        Me.Controls.Add(Me.KryptonPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(309, 284)
        Me.Name = "AboutForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "About"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProdNameLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FRTWebSiteLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SerialNoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BLSWebSiteLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents WordVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents WordEditionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
