<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemImporter_Gear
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
        Me.ItemTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GearImportButton = New System.Windows.Forms.Button
        Me.GearReimportButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ItemTextBox
        '
        Me.ItemTextBox.Location = New System.Drawing.Point(66, 10)
        Me.ItemTextBox.Name = "ItemTextBox"
        Me.ItemTextBox.Size = New System.Drawing.Size(180, 21)
        Me.ItemTextBox.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Item ID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Enter IDs, seperated by semicolons."
        '
        'GearImportButton
        '
        Me.GearImportButton.Location = New System.Drawing.Point(252, 8)
        Me.GearImportButton.Name = "GearImportButton"
        Me.GearImportButton.Size = New System.Drawing.Size(75, 23)
        Me.GearImportButton.TabIndex = 1
        Me.GearImportButton.Text = "Import"
        Me.GearImportButton.UseVisualStyleBackColor = True
        '
        'GearReimportButton
        '
        Me.GearReimportButton.Location = New System.Drawing.Point(220, 46)
        Me.GearReimportButton.Name = "GearReimportButton"
        Me.GearReimportButton.Size = New System.Drawing.Size(107, 23)
        Me.GearReimportButton.TabIndex = 2
        Me.GearReimportButton.Text = "Reimport All Gear"
        Me.GearReimportButton.UseVisualStyleBackColor = True
        '
        'ItemImporter_Gear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 74)
        Me.Controls.Add(Me.GearReimportButton)
        Me.Controls.Add(Me.GearImportButton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ItemTextBox)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(355, 112)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(355, 112)
        Me.Name = "ItemImporter_Gear"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item Import"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GearImportButton As System.Windows.Forms.Button
    Friend WithEvents GearReimportButton As System.Windows.Forms.Button
End Class
