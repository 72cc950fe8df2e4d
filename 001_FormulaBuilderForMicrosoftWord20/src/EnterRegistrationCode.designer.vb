<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnterRegistrationCode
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
        Me.RegCodeTextBox = New System.Windows.Forms.TextBox()
        Me.EnterCodeButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RegCodeTextBox
        '
        Me.RegCodeTextBox.Location = New System.Drawing.Point(12, 11)
        Me.RegCodeTextBox.Name = "RegCodeTextBox"
        Me.RegCodeTextBox.Size = New System.Drawing.Size(341, 20)
        Me.RegCodeTextBox.TabIndex = 0
        '
        'EnterCodeButton
        '
        Me.EnterCodeButton.Location = New System.Drawing.Point(359, 8)
        Me.EnterCodeButton.Name = "EnterCodeButton"
        Me.EnterCodeButton.Size = New System.Drawing.Size(75, 23)
        Me.EnterCodeButton.TabIndex = 1
        Me.EnterCodeButton.Text = "Enter"
        Me.EnterCodeButton.UseVisualStyleBackColor = True
        '
        'EnterRegistrationCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(438, 43)
        Me.Controls.Add(Me.EnterCodeButton)
        Me.Controls.Add(Me.RegCodeTextBox)
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(454, 79)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(454, 79)
        Me.Name = "EnterRegistrationCode"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Enter Registration Code then click Enter"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RegCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnterCodeButton As System.Windows.Forms.Button
End Class
