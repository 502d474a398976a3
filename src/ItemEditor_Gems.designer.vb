<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemEditor_Gems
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
        Me.GemComboBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.MasteryTextBox = New System.Windows.Forms.TextBox
        Me.StamTextBox = New System.Windows.Forms.TextBox
        Me.HasteTextBox = New System.Windows.Forms.TextBox
        Me.HitTextBox = New System.Windows.Forms.TextBox
        Me.CritTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.SpDmgTextBox = New System.Windows.Forms.TextBox
        Me.IntTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ColorCombo = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.IDTextBox = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.SpiTextBox = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GemEditDeleteButton = New System.Windows.Forms.Button
        Me.GemEditSaveButton = New System.Windows.Forms.Button
        Me.GemEditCloseButton = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GemComboBox
        '
        Me.GemComboBox.FormattingEnabled = True
        Me.GemComboBox.Location = New System.Drawing.Point(139, 10)
        Me.GemComboBox.Name = "GemComboBox"
        Me.GemComboBox.Size = New System.Drawing.Size(223, 21)
        Me.GemComboBox.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(101, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Gem:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MasteryTextBox, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.StamTextBox, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.HasteTextBox, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.HitTextBox, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CritTextBox, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SpDmgTextBox, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.IntTextBox, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ColorCombo, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.IDTextBox, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.SpiTextBox, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 2, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 37)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(473, 166)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'MasteryTextBox
        '
        Me.MasteryTextBox.Location = New System.Drawing.Point(357, 135)
        Me.MasteryTextBox.Name = "MasteryTextBox"
        Me.MasteryTextBox.Size = New System.Drawing.Size(113, 21)
        Me.MasteryTextBox.TabIndex = 9
        '
        'StamTextBox
        '
        Me.StamTextBox.Location = New System.Drawing.Point(357, 102)
        Me.StamTextBox.Name = "StamTextBox"
        Me.StamTextBox.Size = New System.Drawing.Size(113, 21)
        Me.StamTextBox.TabIndex = 8
        '
        'HasteTextBox
        '
        Me.HasteTextBox.Location = New System.Drawing.Point(357, 69)
        Me.HasteTextBox.Name = "HasteTextBox"
        Me.HasteTextBox.Size = New System.Drawing.Size(113, 21)
        Me.HasteTextBox.TabIndex = 7
        '
        'HitTextBox
        '
        Me.HitTextBox.Location = New System.Drawing.Point(121, 69)
        Me.HitTextBox.Name = "HitTextBox"
        Me.HitTextBox.Size = New System.Drawing.Size(112, 21)
        Me.HitTextBox.TabIndex = 2
        '
        'CritTextBox
        '
        Me.CritTextBox.Location = New System.Drawing.Point(357, 36)
        Me.CritTextBox.Name = "CritTextBox"
        Me.CritTextBox.Size = New System.Drawing.Size(113, 21)
        Me.CritTextBox.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(47, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "SP:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(47, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Hit:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Int:"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(281, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Crit:"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(275, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Haste:"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(277, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Stam:"
        '
        'SpDmgTextBox
        '
        Me.SpDmgTextBox.Location = New System.Drawing.Point(121, 36)
        Me.SpDmgTextBox.Name = "SpDmgTextBox"
        Me.SpDmgTextBox.Size = New System.Drawing.Size(112, 21)
        Me.SpDmgTextBox.TabIndex = 1
        '
        'IntTextBox
        '
        Me.IntTextBox.Location = New System.Drawing.Point(121, 102)
        Me.IntTextBox.Name = "IntTextBox"
        Me.IntTextBox.Size = New System.Drawing.Size(112, 21)
        Me.IntTextBox.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(277, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Color:"
        '
        'ColorCombo
        '
        Me.ColorCombo.FormattingEnabled = True
        Me.ColorCombo.Items.AddRange(New Object() {"Blue", "Green", "Purple", "Orange", "Red", "Yellow", "", ""})
        Me.ColorCombo.Location = New System.Drawing.Point(357, 3)
        Me.ColorCombo.Name = "ColorCombo"
        Me.ColorCombo.Size = New System.Drawing.Size(113, 21)
        Me.ColorCombo.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(48, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "ID:"
        '
        'IDTextBox
        '
        Me.IDTextBox.Location = New System.Drawing.Point(121, 3)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.ReadOnly = True
        Me.IDTextBox.Size = New System.Drawing.Size(112, 21)
        Me.IDTextBox.TabIndex = 0
        Me.IDTextBox.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(41, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Spirit:"
        '
        'SpiTextBox
        '
        Me.SpiTextBox.Location = New System.Drawing.Point(121, 135)
        Me.SpiTextBox.Name = "SpiTextBox"
        Me.SpiTextBox.Size = New System.Drawing.Size(112, 21)
        Me.SpiTextBox.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(270, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Mastery:"
        '
        'GemEditDeleteButton
        '
        Me.GemEditDeleteButton.Location = New System.Drawing.Point(316, 209)
        Me.GemEditDeleteButton.Name = "GemEditDeleteButton"
        Me.GemEditDeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.GemEditDeleteButton.TabIndex = 11
        Me.GemEditDeleteButton.Text = "Delete"
        Me.GemEditDeleteButton.UseVisualStyleBackColor = True
        '
        'GemEditSaveButton
        '
        Me.GemEditSaveButton.Location = New System.Drawing.Point(235, 209)
        Me.GemEditSaveButton.Name = "GemEditSaveButton"
        Me.GemEditSaveButton.Size = New System.Drawing.Size(75, 23)
        Me.GemEditSaveButton.TabIndex = 10
        Me.GemEditSaveButton.Text = "Save"
        Me.GemEditSaveButton.UseVisualStyleBackColor = True
        '
        'GemEditCloseButton
        '
        Me.GemEditCloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.GemEditCloseButton.Location = New System.Drawing.Point(397, 209)
        Me.GemEditCloseButton.Name = "GemEditCloseButton"
        Me.GemEditCloseButton.Size = New System.Drawing.Size(75, 23)
        Me.GemEditCloseButton.TabIndex = 12
        Me.GemEditCloseButton.Text = "Close"
        Me.GemEditCloseButton.UseVisualStyleBackColor = True
        '
        'ItemEditor_Gems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.GemEditCloseButton
        Me.ClientSize = New System.Drawing.Size(486, 237)
        Me.ControlBox = False
        Me.Controls.Add(Me.GemEditCloseButton)
        Me.Controls.Add(Me.GemEditSaveButton)
        Me.Controls.Add(Me.GemEditDeleteButton)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GemComboBox)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(502, 275)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(502, 275)
        Me.Name = "ItemEditor_Gems"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gem Editor"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GemComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents StamTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IntTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HasteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CritTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ColorCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SpDmgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GemEditDeleteButton As System.Windows.Forms.Button
    Friend WithEvents GemEditSaveButton As System.Windows.Forms.Button
    Friend WithEvents GemEditCloseButton As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SpiTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MasteryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
