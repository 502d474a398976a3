<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemImporter_Gem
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.GemTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GemImportButton = New System.Windows.Forms.Button
        Me.GemReimportButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Gem ID:"
        '
        'GemTextBox
        '
        Me.GemTextBox.Location = New System.Drawing.Point(65, 10)
        Me.GemTextBox.Name = "GemTextBox"
        Me.GemTextBox.Size = New System.Drawing.Size(181, 21)
        Me.GemTextBox.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Enter IDs, seperated by semicolons."
        '
        'GemImportButton
        '
        Me.GemImportButton.Location = New System.Drawing.Point(252, 8)
        Me.GemImportButton.Name = "GemImportButton"
        Me.GemImportButton.Size = New System.Drawing.Size(75, 23)
        Me.GemImportButton.TabIndex = 1
        Me.GemImportButton.Text = "Import"
        Me.GemImportButton.UseVisualStyleBackColor = True
        '
        'GemReimportButton
        '
        Me.GemReimportButton.Location = New System.Drawing.Point(219, 45)
        Me.GemReimportButton.Name = "GemReimportButton"
        Me.GemReimportButton.Size = New System.Drawing.Size(108, 23)
        Me.GemReimportButton.TabIndex = 2
        Me.GemReimportButton.Text = "Reimport All Gems"
        Me.GemReimportButton.UseVisualStyleBackColor = True
        '
        'ItemImporter_Gem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 74)
        Me.Controls.Add(Me.GemReimportButton)
        Me.Controls.Add(Me.GemImportButton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GemTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(355, 112)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(355, 112)
        Me.Name = "ItemImporter_Gem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gem Import"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GemImportButton As System.Windows.Forms.Button
    Friend WithEvents GemReimportButton As System.Windows.Forms.Button
End Class
