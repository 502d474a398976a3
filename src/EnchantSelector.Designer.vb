<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnchantSelector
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
        Me.EnchCancelButton = New System.Windows.Forms.Button
        Me.EnchAcceptButton = New System.Windows.Forms.Button
        Me.EnchantCombo = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'EnchCancelButton
        '
        Me.EnchCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.EnchCancelButton.Location = New System.Drawing.Point(261, 33)
        Me.EnchCancelButton.Name = "EnchCancelButton"
        Me.EnchCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.EnchCancelButton.TabIndex = 2
        Me.EnchCancelButton.Text = "Cancel"
        Me.EnchCancelButton.UseVisualStyleBackColor = True
        '
        'EnchAcceptButton
        '
        Me.EnchAcceptButton.Location = New System.Drawing.Point(180, 33)
        Me.EnchAcceptButton.Name = "EnchAcceptButton"
        Me.EnchAcceptButton.Size = New System.Drawing.Size(75, 23)
        Me.EnchAcceptButton.TabIndex = 1
        Me.EnchAcceptButton.Text = "Accept"
        Me.EnchAcceptButton.UseVisualStyleBackColor = True
        '
        'EnchantCombo
        '
        Me.EnchantCombo.FormattingEnabled = True
        Me.EnchantCombo.Location = New System.Drawing.Point(68, 6)
        Me.EnchantCombo.Name = "EnchantCombo"
        Me.EnchantCombo.Size = New System.Drawing.Size(268, 21)
        Me.EnchantCombo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Enchant:"
        '
        'EnchantSelector
        '
        Me.AcceptButton = Me.EnchAcceptButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.EnchCancelButton
        Me.ClientSize = New System.Drawing.Size(352, 62)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.EnchantCombo)
        Me.Controls.Add(Me.EnchAcceptButton)
        Me.Controls.Add(Me.EnchCancelButton)
        Me.MaximumSize = New System.Drawing.Size(368, 100)
        Me.MinimumSize = New System.Drawing.Size(368, 100)
        Me.Name = "EnchantSelector"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EnchCancelButton As System.Windows.Forms.Button
    Friend WithEvents EnchAcceptButton As System.Windows.Forms.Button
    Friend WithEvents EnchantCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
