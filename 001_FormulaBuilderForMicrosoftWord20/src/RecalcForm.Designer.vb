<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecalcForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RecalcSelectionButton = New System.Windows.Forms.Button()
        Me.RecalcAllButton = New System.Windows.Forms.Button()
        Me.CancelRecalcButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RecalcSelectionButton
        '
        Me.RecalcSelectionButton.Enabled = False
        Me.RecalcSelectionButton.Location = New System.Drawing.Point(12, 12)
        Me.RecalcSelectionButton.Name = "RecalcSelectionButton"
        Me.RecalcSelectionButton.Size = New System.Drawing.Size(270, 23)
        Me.RecalcSelectionButton.TabIndex = 0
        Me.RecalcSelectionButton.Text = "Recalculate formula fields for the selection"
        Me.RecalcSelectionButton.UseVisualStyleBackColor = True
        '
        'RecalcAllButton
        '
        Me.RecalcAllButton.Location = New System.Drawing.Point(12, 41)
        Me.RecalcAllButton.Name = "RecalcAllButton"
        Me.RecalcAllButton.Size = New System.Drawing.Size(270, 23)
        Me.RecalcAllButton.TabIndex = 1
        Me.RecalcAllButton.Text = "Recalculate formula fields for the entire document"
        Me.RecalcAllButton.UseVisualStyleBackColor = True
        '
        'CancelRecalcButton
        '
        Me.CancelRecalcButton.Location = New System.Drawing.Point(12, 70)
        Me.CancelRecalcButton.Name = "CancelRecalcButton"
        Me.CancelRecalcButton.Size = New System.Drawing.Size(270, 23)
        Me.CancelRecalcButton.TabIndex = 2
        Me.CancelRecalcButton.Text = "Cancel"
        Me.CancelRecalcButton.UseVisualStyleBackColor = True
        '
        'RecalcForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(287, 105)
        Me.Controls.Add(Me.CancelRecalcButton)
        Me.Controls.Add(Me.RecalcAllButton)
        Me.Controls.Add(Me.RecalcSelectionButton)
        Me.Name = "RecalcForm"
        Me.Text = "Recalculate Formulas"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RecalcSelectionButton As System.Windows.Forms.Button
    Friend WithEvents RecalcAllButton As System.Windows.Forms.Button
    Friend WithEvents CancelRecalcButton As System.Windows.Forms.Button
End Class
