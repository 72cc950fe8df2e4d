<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormulaWindow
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
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.FormulaTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.RefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.SuspendLayout()
        '
        'KryptonHeader1
        '
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonHeader1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeader1.Name = "KryptonHeader1"
        Me.KryptonHeader1.Size = New System.Drawing.Size(284, 18)
        Me.KryptonHeader1.TabIndex = 0
        Me.KryptonHeader1.Values.Description = "Used cells shaded green"
        Me.KryptonHeader1.Values.Heading = "Formula"
        Me.KryptonHeader1.Values.Image = Nothing
        '
        'FormulaTextBox
        '
        Me.FormulaTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormulaTextBox.Location = New System.Drawing.Point(0, 18)
        Me.FormulaTextBox.Multiline = True
        Me.FormulaTextBox.Name = "FormulaTextBox"
        Me.FormulaTextBox.ReadOnly = True
        Me.FormulaTextBox.Size = New System.Drawing.Size(284, 50)
        Me.FormulaTextBox.StateCommon.Back.Color1 = System.Drawing.SystemColors.Info
        Me.FormulaTextBox.TabIndex = 1
        '
        'RefreshButton
        '
        Me.RefreshButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RefreshButton.Location = New System.Drawing.Point(0, 68)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(284, 24)
        Me.RefreshButton.TabIndex = 2
        Me.RefreshButton.Values.Text = "Refresh"
        '
        'FormulaWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 92)
        Me.Controls.Add(Me.FormulaTextBox)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.KryptonHeader1)
        Me.Name = "FormulaWindow"
        Me.Text = "Formula Viewer"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents FormulaTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents RefreshButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
End Class
