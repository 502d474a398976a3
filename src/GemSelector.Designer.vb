<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GemSelector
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Gem2Combo = New System.Windows.Forms.ComboBox()
        Me.Gem1Combo = New System.Windows.Forms.ComboBox()
        Me.Gem0Label = New System.Windows.Forms.Label()
        Me.Gem2Label = New System.Windows.Forms.Label()
        Me.Gem1Label = New System.Windows.Forms.Label()
        Me.Gem0Combo = New System.Windows.Forms.ComboBox()
        Me.GemCancelButton = New System.Windows.Forms.Button()
        Me.GemAcceptButton = New System.Windows.Forms.Button()
        Me.MatchSocket = New System.Windows.Forms.CheckBox()
        Me.SBLabel0 = New System.Windows.Forms.Label()
        Me.SBLabel1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Gem2Combo, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Gem1Combo, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Gem0Label, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Gem2Label, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Gem1Label, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Gem0Combo, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(402, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Gem2Combo
        '
        Me.Gem2Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Gem2Combo.FormattingEnabled = True
        Me.Gem2Combo.Location = New System.Drawing.Point(127, 72)
        Me.Gem2Combo.Name = "Gem2Combo"
        Me.Gem2Combo.Size = New System.Drawing.Size(247, 21)
        Me.Gem2Combo.Sorted = True
        Me.Gem2Combo.TabIndex = 2
        '
        'Gem1Combo
        '
        Me.Gem1Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Gem1Combo.FormattingEnabled = True
        Me.Gem1Combo.Location = New System.Drawing.Point(127, 39)
        Me.Gem1Combo.Name = "Gem1Combo"
        Me.Gem1Combo.Size = New System.Drawing.Size(247, 21)
        Me.Gem1Combo.Sorted = True
        Me.Gem1Combo.TabIndex = 1
        '
        'Gem0Label
        '
        Me.Gem0Label.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Gem0Label.AutoSize = True
        Me.Gem0Label.Location = New System.Drawing.Point(42, 10)
        Me.Gem0Label.Name = "Gem0Label"
        Me.Gem0Label.Size = New System.Drawing.Size(16, 13)
        Me.Gem0Label.TabIndex = 0
        Me.Gem0Label.Text = "..."
        '
        'Gem2Label
        '
        Me.Gem2Label.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Gem2Label.AutoSize = True
        Me.Gem2Label.Location = New System.Drawing.Point(42, 76)
        Me.Gem2Label.Name = "Gem2Label"
        Me.Gem2Label.Size = New System.Drawing.Size(16, 13)
        Me.Gem2Label.TabIndex = 2
        Me.Gem2Label.Text = "..."
        '
        'Gem1Label
        '
        Me.Gem1Label.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Gem1Label.AutoSize = True
        Me.Gem1Label.Location = New System.Drawing.Point(42, 43)
        Me.Gem1Label.Name = "Gem1Label"
        Me.Gem1Label.Size = New System.Drawing.Size(16, 13)
        Me.Gem1Label.TabIndex = 1
        Me.Gem1Label.Text = "..."
        '
        'Gem0Combo
        '
        Me.Gem0Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Gem0Combo.FormattingEnabled = True
        Me.Gem0Combo.Location = New System.Drawing.Point(127, 6)
        Me.Gem0Combo.Name = "Gem0Combo"
        Me.Gem0Combo.Size = New System.Drawing.Size(247, 21)
        Me.Gem0Combo.Sorted = True
        Me.Gem0Combo.TabIndex = 0
        '
        'GemCancelButton
        '
        Me.GemCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.GemCancelButton.Location = New System.Drawing.Point(315, 133)
        Me.GemCancelButton.Name = "GemCancelButton"
        Me.GemCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.GemCancelButton.TabIndex = 5
        Me.GemCancelButton.Text = "Cancel"
        Me.GemCancelButton.UseVisualStyleBackColor = True
        '
        'GemAcceptButton
        '
        Me.GemAcceptButton.Location = New System.Drawing.Point(234, 133)
        Me.GemAcceptButton.Name = "GemAcceptButton"
        Me.GemAcceptButton.Size = New System.Drawing.Size(75, 23)
        Me.GemAcceptButton.TabIndex = 4
        Me.GemAcceptButton.Text = "Accept"
        Me.GemAcceptButton.UseVisualStyleBackColor = True
        '
        'MatchSocket
        '
        Me.MatchSocket.AutoSize = True
        Me.MatchSocket.Checked = True
        Me.MatchSocket.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MatchSocket.Location = New System.Drawing.Point(12, 137)
        Me.MatchSocket.Name = "MatchSocket"
        Me.MatchSocket.Size = New System.Drawing.Size(98, 17)
        Me.MatchSocket.TabIndex = 3
        Me.MatchSocket.Text = "Match Sockets"
        Me.MatchSocket.UseVisualStyleBackColor = True
        '
        'SBLabel0
        '
        Me.SBLabel0.AutoSize = True
        Me.SBLabel0.Location = New System.Drawing.Point(124, 103)
        Me.SBLabel0.Name = "SBLabel0"
        Me.SBLabel0.Size = New System.Drawing.Size(77, 13)
        Me.SBLabel0.TabIndex = 5
        Me.SBLabel0.Text = "Socket Bonus:"
        '
        'SBLabel1
        '
        Me.SBLabel1.AutoSize = True
        Me.SBLabel1.Location = New System.Drawing.Point(208, 103)
        Me.SBLabel1.Name = "SBLabel1"
        Me.SBLabel1.Size = New System.Drawing.Size(16, 13)
        Me.SBLabel1.TabIndex = 6
        Me.SBLabel1.Text = "..."
        '
        'GemSelector
        '
        Me.AcceptButton = Me.GemAcceptButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.GemCancelButton
        Me.ClientSize = New System.Drawing.Size(402, 162)
        Me.ControlBox = False
        Me.Controls.Add(Me.SBLabel1)
        Me.Controls.Add(Me.SBLabel0)
        Me.Controls.Add(Me.MatchSocket)
        Me.Controls.Add(Me.GemAcceptButton)
        Me.Controls.Add(Me.GemCancelButton)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(418, 200)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(418, 200)
        Me.Name = "GemSelector"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GemSelecter"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Gem2Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gem1Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gem0Label As System.Windows.Forms.Label
    Friend WithEvents Gem2Label As System.Windows.Forms.Label
    Friend WithEvents Gem1Label As System.Windows.Forms.Label
    Friend WithEvents Gem0Combo As System.Windows.Forms.ComboBox
    Friend WithEvents GemCancelButton As System.Windows.Forms.Button
    Friend WithEvents GemAcceptButton As System.Windows.Forms.Button
    Friend WithEvents MatchSocket As System.Windows.Forms.CheckBox
    Friend WithEvents SBLabel0 As System.Windows.Forms.Label
    Friend WithEvents SBLabel1 As System.Windows.Forms.Label
End Class
