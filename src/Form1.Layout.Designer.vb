Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CritPercent = New System.Windows.Forms.TextBox
        Me.FireButton = New System.Windows.Forms.Button
        Me.BGWork = New System.ComponentModel.BackgroundWorker
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Character = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.NeckCombo = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.HasteRating = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.HeadCombo = New System.Windows.Forms.ComboBox
        Me.ShouldersCombo = New System.Windows.Forms.ComboBox
        Me.BackCombo = New System.Windows.Forms.ComboBox
        Me.ChestCombo = New System.Windows.Forms.ComboBox
        Me.WristCombo = New System.Windows.Forms.ComboBox
        Me.MainHandCombo = New System.Windows.Forms.ComboBox
        Me.OffHandCombo = New System.Windows.Forms.ComboBox
        Me.RelicCombo = New System.Windows.Forms.ComboBox
        Me.HandsCombo = New System.Windows.Forms.ComboBox
        Me.WaistCombo = New System.Windows.Forms.ComboBox
        Me.LegsCombo = New System.Windows.Forms.ComboBox
        Me.FeetCombo = New System.Windows.Forms.ComboBox
        Me.Finger1Combo = New System.Windows.Forms.ComboBox
        Me.Finger2Combo = New System.Windows.Forms.ComboBox
        Me.Trinket1Combo = New System.Windows.Forms.ComboBox
        Me.Trinket2Combo = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.RaceSelect = New System.Windows.Forms.ComboBox
        Me.HeadGemButt = New System.Windows.Forms.Button
        Me.NeckGemButt = New System.Windows.Forms.Button
        Me.ShoulderGemButt = New System.Windows.Forms.Button
        Me.BackGemButt = New System.Windows.Forms.Button
        Me.ChestGemButt = New System.Windows.Forms.Button
        Me.WristGemButt = New System.Windows.Forms.Button
        Me.MainHandGemButt = New System.Windows.Forms.Button
        Me.OffhandGemButt = New System.Windows.Forms.Button
        Me.RelicGemButt = New System.Windows.Forms.Button
        Me.HandsGemButt = New System.Windows.Forms.Button
        Me.WaistGemButt = New System.Windows.Forms.Button
        Me.LegsGemButt = New System.Windows.Forms.Button
        Me.FeetGemButt = New System.Windows.Forms.Button
        Me.Finger1GemButt = New System.Windows.Forms.Button
        Me.Finger2GemButt = New System.Windows.Forms.Button
        Me.Trinket1GemButt = New System.Windows.Forms.Button
        Me.Trinket2GemButt = New System.Windows.Forms.Button
        Me.HeadEnchButt = New System.Windows.Forms.Button
        Me.ShoulderEnchButt = New System.Windows.Forms.Button
        Me.BackEnchButt = New System.Windows.Forms.Button
        Me.ChestEnchButt = New System.Windows.Forms.Button
        Me.WristEnchButt = New System.Windows.Forms.Button
        Me.MainHandEnchButt = New System.Windows.Forms.Button
        Me.OffHandEnchButt = New System.Windows.Forms.Button
        Me.HandsEnchButt = New System.Windows.Forms.Button
        Me.LegsEnchButt = New System.Windows.Forms.Button
        Me.FeetEnchButt = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.SetCombo = New System.Windows.Forms.ComboBox
        Me.SetSaveButton = New System.Windows.Forms.Button
        Me.SetLoadButton = New System.Windows.Forms.Button
        Me.SetDeleteButton = New System.Windows.Forms.Button
        Me.WaistEnchButt = New System.Windows.Forms.Button
        Me.SpellPower = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.HitRating = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.MasteryRating = New System.Windows.Forms.TextBox
        Me.Talents = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Talent_Fulmination = New System.Windows.Forms.ComboBox
        Me.Talent_LavaFlows = New System.Windows.Forms.ComboBox
        Me.Talent_RollingThunder = New System.Windows.Forms.ComboBox
        Me.Talent_ElementalPrecision = New System.Windows.Forms.ComboBox
        Me.Talent_CallofFlame = New System.Windows.Forms.ComboBox
        Me.Talent_Concussion = New System.Windows.Forms.ComboBox
        Me.GoFTWCheckBox = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Talent_Acuity = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.GoSCheckBox = New System.Windows.Forms.CheckBox
        Me.GoLBCheckBox = New System.Windows.Forms.CheckBox
        Me.GoLCheckBox = New System.Windows.Forms.CheckBox
        Me.GoFSCheckBox = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Talent_LavaSurge = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Talent_ElementalWeapons = New System.Windows.Forms.ComboBox
        Me.Combat = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Spells_ES = New System.Windows.Forms.CheckBox
        Me.Spells_LB = New System.Windows.Forms.CheckBox
        Me.Spells_UE = New System.Windows.Forms.CheckBox
        Me.Spells_CL = New System.Windows.Forms.CheckBox
        Me.Spells_LvB = New System.Windows.Forms.CheckBox
        Me.Spells_FS = New System.Windows.Forms.CheckBox
        Me.doModel = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label4 = New System.Windows.Forms.Label
        Me.MobLevel = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.FightLength = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.DefBlueGem = New System.Windows.Forms.ComboBox
        Me.DefRedGem = New System.Windows.Forms.ComboBox
        Me.DefYellowGem = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.DefMetaGem = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Latency = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.instaLatency = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.ClearcastUptime = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.DefPrisGem = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.LavaSurgeBenefit = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.RollingThunderRamp = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.FulmCharge = New System.Windows.Forms.ComboBox
        Me.Buffs = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.AddSpellDmg = New System.Windows.Forms.TextBox
        Me.AddCritRate = New System.Windows.Forms.TextBox
        Me.AddHasteRate = New System.Windows.Forms.TextBox
        Me.AddHitRate = New System.Windows.Forms.TextBox
        Me.AddCritPerc = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.AddMastRate = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.FlameTongueWeapon = New System.Windows.Forms.CheckBox
        Me.CurseofElements = New System.Windows.Forms.CheckBox
        Me.WrathofAir = New System.Windows.Forms.CheckBox
        Me.WintersChill = New System.Windows.Forms.CheckBox
        Me.TotemicWrath = New System.Windows.Forms.CheckBox
        Me.Heroism = New System.Windows.Forms.CheckBox
        Me.MailSpecialization = New System.Windows.Forms.CheckBox
        Me.Results = New System.Windows.Forms.TabPage
        Me.TextBox1 = New System.Windows.Forms.RichTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DPSforCycle = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.EffectiveCritRate = New System.Windows.Forms.TextBox
        Me.ClearButton = New System.Windows.Forms.Button
        Me.EffectiveHitRate = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.SS = New System.Windows.Forms.StatusStrip
        Me.SSLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ImportButton = New System.Windows.Forms.Button
        Me.RealmSelect = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.CharSelect = New System.Windows.Forms.TextBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadSavedDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveCharacterDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GearToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GearToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnchantsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SocketBonusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ComparisonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArmoryWorker = New System.ComponentModel.BackgroundWorker
        Me.LoadChar = New System.Windows.Forms.OpenFileDialog
        Me.ZoneSelect = New System.Windows.Forms.ComboBox
        Me.DiffDPSText = New System.Windows.Forms.TextBox
        Me.DiffCritText = New System.Windows.Forms.TextBox
        Me.DiffHitText = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.TenSPBox = New System.Windows.Forms.TextBox
        Me.TenHitBox = New System.Windows.Forms.TextBox
        Me.TenHasteBox = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.TenCritBox = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.TenBoxUpdate = New System.Windows.Forms.Button
        Me.TenBoxWorker = New System.ComponentModel.BackgroundWorker
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DiffOverText = New System.Windows.Forms.TextBox
        Me.TenMasteryBox = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.EffectiveMasteryRate = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.Character.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Talents.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Combat.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Buffs.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Results.SuspendLayout()
        Me.SS.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Spell Power:"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(468, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Crit %:"
        '
        'CritPercent
        '
        Me.CritPercent.Location = New System.Drawing.Point(541, 35)
        Me.CritPercent.Name = "CritPercent"
        Me.CritPercent.Size = New System.Drawing.Size(100, 21)
        Me.CritPercent.TabIndex = 14
        Me.CritPercent.Text = "0"
        '
        'FireButton
        '
        Me.FireButton.Location = New System.Drawing.Point(658, 93)
        Me.FireButton.Name = "FireButton"
        Me.FireButton.Size = New System.Drawing.Size(110, 21)
        Me.FireButton.TabIndex = 4
        Me.FireButton.Text = "Fire"
        Me.ToolTip1.SetToolTip(Me.FireButton, "Start the model or simulation.")
        Me.FireButton.UseVisualStyleBackColor = True
        '
        'BGWork
        '
        Me.BGWork.WorkerReportsProgress = True
        Me.BGWork.WorkerSupportsCancellation = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.Character)
        Me.TabControl1.Controls.Add(Me.Talents)
        Me.TabControl1.Controls.Add(Me.Combat)
        Me.TabControl1.Controls.Add(Me.Buffs)
        Me.TabControl1.Controls.Add(Me.Results)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 165)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(896, 508)
        Me.TabControl1.TabIndex = 7
        '
        'Character
        '
        Me.Character.Controls.Add(Me.TableLayoutPanel3)
        Me.Character.Location = New System.Drawing.Point(4, 22)
        Me.Character.Name = "Character"
        Me.Character.Size = New System.Drawing.Size(888, 482)
        Me.Character.TabIndex = 4
        Me.Character.Text = "Character/Gear"
        Me.Character.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 10
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.NeckCombo, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label31, 5, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.Label47, 5, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.Label46, 5, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Label45, 5, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.Label44, 5, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Label43, 5, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label42, 5, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label41, 5, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label40, 0, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.Label39, 0, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.Label38, 0, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.Label37, 0, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Label36, 0, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.HasteRating, 6, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.CritPercent, 6, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 5, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label32, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label33, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label34, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label35, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.HeadCombo, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.ShouldersCombo, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.BackCombo, 1, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.ChestCombo, 1, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.WristCombo, 1, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.MainHandCombo, 1, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.OffHandCombo, 1, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.RelicCombo, 1, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.HandsCombo, 6, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.WaistCombo, 6, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.LegsCombo, 6, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.FeetCombo, 6, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Finger1Combo, 6, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.Finger2Combo, 6, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Trinket1Combo, 6, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.Trinket2Combo, 6, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.Label51, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.RaceSelect, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.HeadGemButt, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.NeckGemButt, 3, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.ShoulderGemButt, 3, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.BackGemButt, 3, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.ChestGemButt, 3, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.WristGemButt, 3, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.MainHandGemButt, 3, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.OffhandGemButt, 3, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.RelicGemButt, 3, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.HandsGemButt, 8, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.WaistGemButt, 8, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.LegsGemButt, 8, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.FeetGemButt, 8, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Finger1GemButt, 8, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.Finger2GemButt, 8, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Trinket1GemButt, 8, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.Trinket2GemButt, 8, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.HeadEnchButt, 4, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.ShoulderEnchButt, 4, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.BackEnchButt, 4, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.ChestEnchButt, 4, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.WristEnchButt, 4, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.MainHandEnchButt, 4, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.OffHandEnchButt, 4, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.HandsEnchButt, 9, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.LegsEnchButt, 9, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.FeetEnchButt, 9, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Label61, 0, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.SetCombo, 1, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.SetSaveButton, 3, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.SetLoadButton, 4, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.SetDeleteButton, 5, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.WaistEnchButt, 9, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.SpellPower, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.HitRating, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label52, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.MasteryRating, 1, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 15
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.666668!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(888, 482)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'NeckCombo
        '
        Me.NeckCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.NeckCombo, 2)
        Me.NeckCombo.FormattingEnabled = True
        Me.NeckCombo.Location = New System.Drawing.Point(100, 165)
        Me.NeckCombo.Name = "NeckCombo"
        Me.NeckCombo.Size = New System.Drawing.Size(250, 21)
        Me.NeckCombo.TabIndex = 23
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(467, 361)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 16
        Me.Label31.Text = "Trinket:"
        '
        'Label47
        '
        Me.Label47.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(467, 329)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(44, 13)
        Me.Label47.TabIndex = 17
        Me.Label47.Text = "Trinket:"
        '
        'Label46
        '
        Me.Label46.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(469, 297)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(41, 13)
        Me.Label46.TabIndex = 17
        Me.Label46.Text = "Finger:"
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(469, 265)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 13)
        Me.Label45.TabIndex = 17
        Me.Label45.Text = "Finger:"
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(473, 233)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 13)
        Me.Label44.TabIndex = 17
        Me.Label44.Text = "Feet:"
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(473, 201)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(33, 13)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Legs:"
        '
        'Label42
        '
        Me.Label42.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(470, 169)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(38, 13)
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "Waist:"
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(469, 137)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(41, 13)
        Me.Label41.TabIndex = 17
        Me.Label41.Text = "Hands:"
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(32, 393)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(33, 13)
        Me.Label40.TabIndex = 17
        Me.Label40.Text = "Relic:"
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(23, 361)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 13)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "Offhand:"
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(20, 329)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(57, 13)
        Me.Label38.TabIndex = 17
        Me.Label38.Text = "Mainhand:"
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(30, 297)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(36, 13)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "Wrist:"
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(29, 265)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 13)
        Me.Label36.TabIndex = 17
        Me.Label36.Text = "Chest:"
        '
        'HasteRating
        '
        Me.HasteRating.Location = New System.Drawing.Point(541, 67)
        Me.HasteRating.Name = "HasteRating"
        Me.HasteRating.Size = New System.Drawing.Size(100, 21)
        Me.HasteRating.TabIndex = 15
        Me.HasteRating.Text = "0"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(453, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Haste Rating:"
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(30, 137)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(36, 13)
        Me.Label32.TabIndex = 17
        Me.Label32.Text = "Head:"
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(31, 169)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 13)
        Me.Label33.TabIndex = 18
        Me.Label33.Text = "Neck:"
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(19, 201)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 13)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "Shoulders:"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(32, 233)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(33, 13)
        Me.Label35.TabIndex = 20
        Me.Label35.Text = "Back:"
        '
        'HeadCombo
        '
        Me.HeadCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.HeadCombo, 2)
        Me.HeadCombo.FormattingEnabled = True
        Me.HeadCombo.Location = New System.Drawing.Point(100, 133)
        Me.HeadCombo.Name = "HeadCombo"
        Me.HeadCombo.Size = New System.Drawing.Size(250, 21)
        Me.HeadCombo.Sorted = True
        Me.HeadCombo.TabIndex = 20
        '
        'ShouldersCombo
        '
        Me.ShouldersCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.ShouldersCombo, 2)
        Me.ShouldersCombo.FormattingEnabled = True
        Me.ShouldersCombo.Location = New System.Drawing.Point(100, 197)
        Me.ShouldersCombo.Name = "ShouldersCombo"
        Me.ShouldersCombo.Size = New System.Drawing.Size(250, 21)
        Me.ShouldersCombo.TabIndex = 26
        '
        'BackCombo
        '
        Me.BackCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.BackCombo, 2)
        Me.BackCombo.FormattingEnabled = True
        Me.BackCombo.Location = New System.Drawing.Point(100, 229)
        Me.BackCombo.Name = "BackCombo"
        Me.BackCombo.Size = New System.Drawing.Size(250, 21)
        Me.BackCombo.TabIndex = 29
        '
        'ChestCombo
        '
        Me.ChestCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.ChestCombo, 2)
        Me.ChestCombo.FormattingEnabled = True
        Me.ChestCombo.Location = New System.Drawing.Point(100, 261)
        Me.ChestCombo.Name = "ChestCombo"
        Me.ChestCombo.Size = New System.Drawing.Size(250, 21)
        Me.ChestCombo.TabIndex = 32
        '
        'WristCombo
        '
        Me.WristCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.WristCombo, 2)
        Me.WristCombo.FormattingEnabled = True
        Me.WristCombo.Location = New System.Drawing.Point(100, 293)
        Me.WristCombo.Name = "WristCombo"
        Me.WristCombo.Size = New System.Drawing.Size(250, 21)
        Me.WristCombo.TabIndex = 35
        '
        'MainHandCombo
        '
        Me.MainHandCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.MainHandCombo, 2)
        Me.MainHandCombo.FormattingEnabled = True
        Me.MainHandCombo.Location = New System.Drawing.Point(100, 325)
        Me.MainHandCombo.Name = "MainHandCombo"
        Me.MainHandCombo.Size = New System.Drawing.Size(250, 21)
        Me.MainHandCombo.TabIndex = 38
        '
        'OffHandCombo
        '
        Me.OffHandCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.OffHandCombo, 2)
        Me.OffHandCombo.FormattingEnabled = True
        Me.OffHandCombo.Location = New System.Drawing.Point(100, 357)
        Me.OffHandCombo.Name = "OffHandCombo"
        Me.OffHandCombo.Size = New System.Drawing.Size(250, 21)
        Me.OffHandCombo.TabIndex = 41
        '
        'RelicCombo
        '
        Me.RelicCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.RelicCombo, 2)
        Me.RelicCombo.FormattingEnabled = True
        Me.RelicCombo.Location = New System.Drawing.Point(100, 389)
        Me.RelicCombo.Name = "RelicCombo"
        Me.RelicCombo.Size = New System.Drawing.Size(250, 21)
        Me.RelicCombo.TabIndex = 44
        '
        'HandsCombo
        '
        Me.HandsCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.HandsCombo, 2)
        Me.HandsCombo.FormattingEnabled = True
        Me.HandsCombo.Location = New System.Drawing.Point(541, 133)
        Me.HandsCombo.Name = "HandsCombo"
        Me.HandsCombo.Size = New System.Drawing.Size(250, 21)
        Me.HandsCombo.TabIndex = 47
        '
        'WaistCombo
        '
        Me.WaistCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.WaistCombo, 2)
        Me.WaistCombo.FormattingEnabled = True
        Me.WaistCombo.Location = New System.Drawing.Point(541, 165)
        Me.WaistCombo.Name = "WaistCombo"
        Me.WaistCombo.Size = New System.Drawing.Size(250, 21)
        Me.WaistCombo.TabIndex = 50
        '
        'LegsCombo
        '
        Me.LegsCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.LegsCombo, 2)
        Me.LegsCombo.FormattingEnabled = True
        Me.LegsCombo.Location = New System.Drawing.Point(541, 197)
        Me.LegsCombo.Name = "LegsCombo"
        Me.LegsCombo.Size = New System.Drawing.Size(250, 21)
        Me.LegsCombo.TabIndex = 53
        '
        'FeetCombo
        '
        Me.FeetCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.FeetCombo, 2)
        Me.FeetCombo.FormattingEnabled = True
        Me.FeetCombo.Location = New System.Drawing.Point(541, 229)
        Me.FeetCombo.Name = "FeetCombo"
        Me.FeetCombo.Size = New System.Drawing.Size(250, 21)
        Me.FeetCombo.TabIndex = 56
        '
        'Finger1Combo
        '
        Me.Finger1Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.Finger1Combo, 2)
        Me.Finger1Combo.FormattingEnabled = True
        Me.Finger1Combo.Location = New System.Drawing.Point(541, 261)
        Me.Finger1Combo.Name = "Finger1Combo"
        Me.Finger1Combo.Size = New System.Drawing.Size(250, 21)
        Me.Finger1Combo.TabIndex = 59
        '
        'Finger2Combo
        '
        Me.Finger2Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.Finger2Combo, 2)
        Me.Finger2Combo.FormattingEnabled = True
        Me.Finger2Combo.Location = New System.Drawing.Point(541, 293)
        Me.Finger2Combo.Name = "Finger2Combo"
        Me.Finger2Combo.Size = New System.Drawing.Size(250, 21)
        Me.Finger2Combo.TabIndex = 62
        '
        'Trinket1Combo
        '
        Me.Trinket1Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.Trinket1Combo, 2)
        Me.Trinket1Combo.FormattingEnabled = True
        Me.Trinket1Combo.Location = New System.Drawing.Point(541, 325)
        Me.Trinket1Combo.Name = "Trinket1Combo"
        Me.Trinket1Combo.Size = New System.Drawing.Size(250, 21)
        Me.Trinket1Combo.TabIndex = 65
        '
        'Trinket2Combo
        '
        Me.Trinket2Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.Trinket2Combo, 2)
        Me.Trinket2Combo.FormattingEnabled = True
        Me.Trinket2Combo.Location = New System.Drawing.Point(541, 357)
        Me.Trinket2Combo.Name = "Trinket2Combo"
        Me.Trinket2Combo.Size = New System.Drawing.Size(250, 21)
        Me.Trinket2Combo.TabIndex = 68
        '
        'Label51
        '
        Me.Label51.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(472, 9)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(35, 13)
        Me.Label51.TabIndex = 39
        Me.Label51.Text = "Race:"
        '
        'RaceSelect
        '
        Me.RaceSelect.FormattingEnabled = True
        Me.RaceSelect.Items.AddRange(New Object() {"Draenei", "Dwarf", "Goblin", "Orc", "Tauren", "Troll"})
        Me.RaceSelect.Location = New System.Drawing.Point(541, 3)
        Me.RaceSelect.Name = "RaceSelect"
        Me.RaceSelect.Size = New System.Drawing.Size(100, 21)
        Me.RaceSelect.TabIndex = 13
        '
        'HeadGemButt
        '
        Me.HeadGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HeadGemButt.Location = New System.Drawing.Point(356, 132)
        Me.HeadGemButt.Name = "HeadGemButt"
        Me.HeadGemButt.Size = New System.Drawing.Size(38, 23)
        Me.HeadGemButt.TabIndex = 21
        Me.HeadGemButt.Text = "Gem"
        Me.HeadGemButt.UseVisualStyleBackColor = True
        Me.HeadGemButt.Visible = False
        '
        'NeckGemButt
        '
        Me.NeckGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NeckGemButt.Location = New System.Drawing.Point(356, 164)
        Me.NeckGemButt.Name = "NeckGemButt"
        Me.NeckGemButt.Size = New System.Drawing.Size(38, 23)
        Me.NeckGemButt.TabIndex = 24
        Me.NeckGemButt.Text = "Gem"
        Me.NeckGemButt.UseVisualStyleBackColor = True
        Me.NeckGemButt.Visible = False
        '
        'ShoulderGemButt
        '
        Me.ShoulderGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ShoulderGemButt.Location = New System.Drawing.Point(356, 196)
        Me.ShoulderGemButt.Name = "ShoulderGemButt"
        Me.ShoulderGemButt.Size = New System.Drawing.Size(38, 23)
        Me.ShoulderGemButt.TabIndex = 27
        Me.ShoulderGemButt.Text = "Gem"
        Me.ShoulderGemButt.UseVisualStyleBackColor = True
        Me.ShoulderGemButt.Visible = False
        '
        'BackGemButt
        '
        Me.BackGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BackGemButt.Location = New System.Drawing.Point(356, 228)
        Me.BackGemButt.Name = "BackGemButt"
        Me.BackGemButt.Size = New System.Drawing.Size(38, 23)
        Me.BackGemButt.TabIndex = 30
        Me.BackGemButt.Text = "Gem"
        Me.BackGemButt.UseVisualStyleBackColor = True
        Me.BackGemButt.Visible = False
        '
        'ChestGemButt
        '
        Me.ChestGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ChestGemButt.Location = New System.Drawing.Point(356, 260)
        Me.ChestGemButt.Name = "ChestGemButt"
        Me.ChestGemButt.Size = New System.Drawing.Size(38, 23)
        Me.ChestGemButt.TabIndex = 33
        Me.ChestGemButt.Text = "Gem"
        Me.ChestGemButt.UseVisualStyleBackColor = True
        Me.ChestGemButt.Visible = False
        '
        'WristGemButt
        '
        Me.WristGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.WristGemButt.Location = New System.Drawing.Point(356, 292)
        Me.WristGemButt.Name = "WristGemButt"
        Me.WristGemButt.Size = New System.Drawing.Size(38, 23)
        Me.WristGemButt.TabIndex = 36
        Me.WristGemButt.Text = "Gem"
        Me.WristGemButt.UseVisualStyleBackColor = True
        Me.WristGemButt.Visible = False
        '
        'MainHandGemButt
        '
        Me.MainHandGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MainHandGemButt.Location = New System.Drawing.Point(356, 324)
        Me.MainHandGemButt.Name = "MainHandGemButt"
        Me.MainHandGemButt.Size = New System.Drawing.Size(38, 23)
        Me.MainHandGemButt.TabIndex = 39
        Me.MainHandGemButt.Text = "Gem"
        Me.MainHandGemButt.UseVisualStyleBackColor = True
        Me.MainHandGemButt.Visible = False
        '
        'OffhandGemButt
        '
        Me.OffhandGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OffhandGemButt.Location = New System.Drawing.Point(356, 356)
        Me.OffhandGemButt.Name = "OffHandGemButt"
        Me.OffhandGemButt.Size = New System.Drawing.Size(38, 23)
        Me.OffhandGemButt.TabIndex = 42
        Me.OffhandGemButt.Text = "Gem"
        Me.OffhandGemButt.UseVisualStyleBackColor = True
        Me.OffhandGemButt.Visible = False
        '
        'RelicGemButt
        '
        Me.RelicGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RelicGemButt.Location = New System.Drawing.Point(356, 388)
        Me.RelicGemButt.Name = "RelicGemButt"
        Me.RelicGemButt.Size = New System.Drawing.Size(38, 23)
        Me.RelicGemButt.TabIndex = 45
        Me.RelicGemButt.Text = "Gem"
        Me.RelicGemButt.UseVisualStyleBackColor = True
        Me.RelicGemButt.Visible = False
        '
        'HandsGemButt
        '
        Me.HandsGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HandsGemButt.Location = New System.Drawing.Point(797, 132)
        Me.HandsGemButt.Name = "HandsGemButt"
        Me.HandsGemButt.Size = New System.Drawing.Size(38, 23)
        Me.HandsGemButt.TabIndex = 48
        Me.HandsGemButt.Text = "Gem"
        Me.HandsGemButt.UseVisualStyleBackColor = True
        Me.HandsGemButt.Visible = False
        '
        'WaistGemButt
        '
        Me.WaistGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.WaistGemButt.Location = New System.Drawing.Point(797, 164)
        Me.WaistGemButt.Name = "WaistGemButt"
        Me.WaistGemButt.Size = New System.Drawing.Size(38, 23)
        Me.WaistGemButt.TabIndex = 51
        Me.WaistGemButt.Text = "Gem"
        Me.WaistGemButt.UseVisualStyleBackColor = True
        Me.WaistGemButt.Visible = False
        '
        'LegsGemButt
        '
        Me.LegsGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LegsGemButt.Location = New System.Drawing.Point(797, 196)
        Me.LegsGemButt.Name = "LegsGemButt"
        Me.LegsGemButt.Size = New System.Drawing.Size(38, 23)
        Me.LegsGemButt.TabIndex = 54
        Me.LegsGemButt.Text = "Gem"
        Me.LegsGemButt.UseVisualStyleBackColor = True
        Me.LegsGemButt.Visible = False
        '
        'FeetGemButt
        '
        Me.FeetGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FeetGemButt.Location = New System.Drawing.Point(797, 228)
        Me.FeetGemButt.Name = "FeetGemButt"
        Me.FeetGemButt.Size = New System.Drawing.Size(38, 23)
        Me.FeetGemButt.TabIndex = 57
        Me.FeetGemButt.Text = "Gem"
        Me.FeetGemButt.UseVisualStyleBackColor = True
        Me.FeetGemButt.Visible = False
        '
        'Finger1GemButt
        '
        Me.Finger1GemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Finger1GemButt.Location = New System.Drawing.Point(797, 260)
        Me.Finger1GemButt.Name = "Finger1GemButt"
        Me.Finger1GemButt.Size = New System.Drawing.Size(38, 23)
        Me.Finger1GemButt.TabIndex = 60
        Me.Finger1GemButt.Text = "Gem"
        Me.Finger1GemButt.UseVisualStyleBackColor = True
        Me.Finger1GemButt.Visible = False
        '
        'Finger2GemButt
        '
        Me.Finger2GemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Finger2GemButt.Location = New System.Drawing.Point(797, 292)
        Me.Finger2GemButt.Name = "Finger2GemButt"
        Me.Finger2GemButt.Size = New System.Drawing.Size(38, 23)
        Me.Finger2GemButt.TabIndex = 63
        Me.Finger2GemButt.Text = "Gem"
        Me.Finger2GemButt.UseVisualStyleBackColor = True
        Me.Finger2GemButt.Visible = False
        '
        'Trinket1GemButt
        '
        Me.Trinket1GemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Trinket1GemButt.Location = New System.Drawing.Point(797, 324)
        Me.Trinket1GemButt.Name = "Trinket1GemButt"
        Me.Trinket1GemButt.Size = New System.Drawing.Size(38, 23)
        Me.Trinket1GemButt.TabIndex = 66
        Me.Trinket1GemButt.Text = "Gem"
        Me.Trinket1GemButt.UseVisualStyleBackColor = True
        Me.Trinket1GemButt.Visible = False
        '
        'Trinket2GemButt
        '
        Me.Trinket2GemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Trinket2GemButt.Location = New System.Drawing.Point(797, 356)
        Me.Trinket2GemButt.Name = "Trinket2GemButt"
        Me.Trinket2GemButt.Size = New System.Drawing.Size(38, 23)
        Me.Trinket2GemButt.TabIndex = 69
        Me.Trinket2GemButt.Text = "Gem"
        Me.Trinket2GemButt.UseVisualStyleBackColor = True
        Me.Trinket2GemButt.Visible = False
        '
        'HeadEnchButt
        '
        Me.HeadEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HeadEnchButt.Location = New System.Drawing.Point(400, 132)
        Me.HeadEnchButt.Name = "HeadEnchButt"
        Me.HeadEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.HeadEnchButt.TabIndex = 22
        Me.HeadEnchButt.Text = "Ench"
        Me.HeadEnchButt.UseVisualStyleBackColor = True
        '
        'ShoulderEnchButt
        '
        Me.ShoulderEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ShoulderEnchButt.Location = New System.Drawing.Point(400, 196)
        Me.ShoulderEnchButt.Name = "ShoulderEnchButt"
        Me.ShoulderEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.ShoulderEnchButt.TabIndex = 28
        Me.ShoulderEnchButt.Text = "Ench"
        Me.ShoulderEnchButt.UseVisualStyleBackColor = True
        '
        'BackEnchButt
        '
        Me.BackEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BackEnchButt.Location = New System.Drawing.Point(400, 228)
        Me.BackEnchButt.Name = "BackEnchButt"
        Me.BackEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.BackEnchButt.TabIndex = 31
        Me.BackEnchButt.Text = "Ench"
        Me.BackEnchButt.UseVisualStyleBackColor = True
        '
        'ChestEnchButt
        '
        Me.ChestEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ChestEnchButt.Location = New System.Drawing.Point(400, 260)
        Me.ChestEnchButt.Name = "ChestEnchButt"
        Me.ChestEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.ChestEnchButt.TabIndex = 34
        Me.ChestEnchButt.Text = "Ench"
        Me.ChestEnchButt.UseVisualStyleBackColor = True
        '
        'WristEnchButt
        '
        Me.WristEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.WristEnchButt.Location = New System.Drawing.Point(400, 292)
        Me.WristEnchButt.Name = "WristEnchButt"
        Me.WristEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.WristEnchButt.TabIndex = 37
        Me.WristEnchButt.Text = "Ench"
        Me.WristEnchButt.UseVisualStyleBackColor = True
        '
        'MainHandEnchButt
        '
        Me.MainHandEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MainHandEnchButt.Location = New System.Drawing.Point(400, 324)
        Me.MainHandEnchButt.Name = "MainHandEnchButt"
        Me.MainHandEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.MainHandEnchButt.TabIndex = 40
        Me.MainHandEnchButt.Text = "Ench"
        Me.MainHandEnchButt.UseVisualStyleBackColor = True
        '
        'OffHandEnchButt
        '
        Me.OffHandEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OffHandEnchButt.Location = New System.Drawing.Point(400, 356)
        Me.OffHandEnchButt.Name = "OffHandEnchButt"
        Me.OffHandEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.OffHandEnchButt.TabIndex = 43
        Me.OffHandEnchButt.Text = "Ench"
        Me.OffHandEnchButt.UseVisualStyleBackColor = True
        '
        'HandsEnchButt
        '
        Me.HandsEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HandsEnchButt.Location = New System.Drawing.Point(844, 132)
        Me.HandsEnchButt.Name = "HandsEnchButt"
        Me.HandsEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.HandsEnchButt.TabIndex = 49
        Me.HandsEnchButt.Text = "Ench"
        Me.HandsEnchButt.UseVisualStyleBackColor = True
        '
        'LegsEnchButt
        '
        Me.LegsEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LegsEnchButt.Location = New System.Drawing.Point(844, 196)
        Me.LegsEnchButt.Name = "LegsEnchButt"
        Me.LegsEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.LegsEnchButt.TabIndex = 55
        Me.LegsEnchButt.Text = "Ench"
        Me.LegsEnchButt.UseVisualStyleBackColor = True
        '
        'FeetEnchButt
        '
        Me.FeetEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FeetEnchButt.Location = New System.Drawing.Point(844, 228)
        Me.FeetEnchButt.Name = "FeetEnchButt"
        Me.FeetEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.FeetEnchButt.TabIndex = 58
        Me.FeetEnchButt.Text = "Ench"
        Me.FeetEnchButt.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(35, 458)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(27, 13)
        Me.Label61.TabIndex = 72
        Me.Label61.Text = "Set:"
        '
        'SetCombo
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.SetCombo, 2)
        Me.SetCombo.FormattingEnabled = True
        Me.SetCombo.Location = New System.Drawing.Point(100, 451)
        Me.SetCombo.Name = "SetCombo"
        Me.SetCombo.Size = New System.Drawing.Size(250, 21)
        Me.SetCombo.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.SetCombo, "Current name or type in a name to create an item set")
        '
        'SetSaveButton
        '
        Me.SetSaveButton.Location = New System.Drawing.Point(356, 451)
        Me.SetSaveButton.Name = "SetSaveButton"
        Me.SetSaveButton.Size = New System.Drawing.Size(38, 23)
        Me.SetSaveButton.TabIndex = 81
        Me.SetSaveButton.Text = "S"
        Me.ToolTip1.SetToolTip(Me.SetSaveButton, "Save gear set")
        Me.SetSaveButton.UseVisualStyleBackColor = True
        '
        'SetLoadButton
        '
        Me.SetLoadButton.Location = New System.Drawing.Point(400, 451)
        Me.SetLoadButton.Name = "SetLoadButton"
        Me.SetLoadButton.Size = New System.Drawing.Size(38, 23)
        Me.SetLoadButton.TabIndex = 82
        Me.SetLoadButton.Text = "L"
        Me.ToolTip1.SetToolTip(Me.SetLoadButton, "Load gear set")
        Me.SetLoadButton.UseVisualStyleBackColor = True
        '
        'SetDeleteButton
        '
        Me.SetDeleteButton.Location = New System.Drawing.Point(444, 451)
        Me.SetDeleteButton.Name = "SetDeleteButton"
        Me.SetDeleteButton.Size = New System.Drawing.Size(38, 23)
        Me.SetDeleteButton.TabIndex = 83
        Me.SetDeleteButton.Text = "D"
        Me.ToolTip1.SetToolTip(Me.SetDeleteButton, "Delete gear set")
        Me.SetDeleteButton.UseVisualStyleBackColor = True
        '
        'WaistEnchButt
        '
        Me.WaistEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.WaistEnchButt.Location = New System.Drawing.Point(844, 164)
        Me.WaistEnchButt.Name = "WaistEnchButt"
        Me.WaistEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.WaistEnchButt.TabIndex = 52
        Me.WaistEnchButt.Text = "Ench"
        Me.WaistEnchButt.UseVisualStyleBackColor = True
        '
        'SpellPower
        '
        Me.SpellPower.Location = New System.Drawing.Point(100, 3)
        Me.SpellPower.Name = "SpellPower"
        Me.SpellPower.Size = New System.Drawing.Size(100, 21)
        Me.SpellPower.TabIndex = 10
        Me.SpellPower.Text = "0"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Hit Rating:"
        '
        'HitRating
        '
        Me.HitRating.Location = New System.Drawing.Point(100, 35)
        Me.HitRating.Name = "HitRating"
        Me.HitRating.Size = New System.Drawing.Size(100, 21)
        Me.HitRating.TabIndex = 11
        Me.HitRating.Text = "0"
        '
        'Label52
        '
        Me.Label52.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 73)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(84, 13)
        Me.Label52.TabIndex = 73
        Me.Label52.Text = "Mastery Rating:"
        '
        'MasteryRating
        '
        Me.MasteryRating.Location = New System.Drawing.Point(100, 67)
        Me.MasteryRating.Name = "MasteryRating"
        Me.MasteryRating.Size = New System.Drawing.Size(100, 21)
        Me.MasteryRating.TabIndex = 12
        Me.MasteryRating.Text = "0"
        '
        'Talents
        '
        Me.Talents.Controls.Add(Me.TableLayoutPanel1)
        Me.Talents.Location = New System.Drawing.Point(4, 22)
        Me.Talents.Name = "Talents"
        Me.Talents.Padding = New System.Windows.Forms.Padding(3)
        Me.Talents.Size = New System.Drawing.Size(888, 482)
        Me.Talents.TabIndex = 1
        Me.Talents.Text = "Talents/Glpyhs"
        Me.Talents.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_Fulmination, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_LavaFlows, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_RollingThunder, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_ElementalPrecision, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_CallofFlame, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_Concussion, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GoFTWCheckBox, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_Acuity, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GoSCheckBox, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.GoLBCheckBox, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.GoLCheckBox, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.GoFSCheckBox, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_LavaSurge, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Talent_ElementalWeapons, 1, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 17
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.25!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(879, 476)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Talent_Fulmination
        '
        Me.Talent_Fulmination.FormattingEnabled = True
        Me.Talent_Fulmination.Items.AddRange(New Object() {"0", "1"})
        Me.Talent_Fulmination.Location = New System.Drawing.Point(222, 87)
        Me.Talent_Fulmination.Name = "Talent_Fulmination"
        Me.Talent_Fulmination.Size = New System.Drawing.Size(121, 21)
        Me.Talent_Fulmination.TabIndex = 23
        Me.Talent_Fulmination.Text = "0"
        '
        'Talent_LavaFlows
        '
        Me.Talent_LavaFlows.FormattingEnabled = True
        Me.Talent_LavaFlows.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.Talent_LavaFlows.Location = New System.Drawing.Point(660, 59)
        Me.Talent_LavaFlows.Name = "Talent_LavaFlows"
        Me.Talent_LavaFlows.Size = New System.Drawing.Size(121, 21)
        Me.Talent_LavaFlows.TabIndex = 27
        Me.Talent_LavaFlows.Text = "0"
        '
        'Talent_RollingThunder
        '
        Me.Talent_RollingThunder.FormattingEnabled = True
        Me.Talent_RollingThunder.Items.AddRange(New Object() {"0", "1", "2"})
        Me.Talent_RollingThunder.Location = New System.Drawing.Point(222, 59)
        Me.Talent_RollingThunder.Name = "Talent_RollingThunder"
        Me.Talent_RollingThunder.Size = New System.Drawing.Size(121, 21)
        Me.Talent_RollingThunder.TabIndex = 22
        Me.Talent_RollingThunder.Text = "0"
        '
        'Talent_ElementalPrecision
        '
        Me.Talent_ElementalPrecision.FormattingEnabled = True
        Me.Talent_ElementalPrecision.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.Talent_ElementalPrecision.Location = New System.Drawing.Point(660, 31)
        Me.Talent_ElementalPrecision.Name = "Talent_ElementalPrecision"
        Me.Talent_ElementalPrecision.Size = New System.Drawing.Size(121, 21)
        Me.Talent_ElementalPrecision.TabIndex = 26
        Me.Talent_ElementalPrecision.Text = "0"
        '
        'Talent_CallofFlame
        '
        Me.Talent_CallofFlame.FormattingEnabled = True
        Me.Talent_CallofFlame.Items.AddRange(New Object() {"0", "1", "2"})
        Me.Talent_CallofFlame.Location = New System.Drawing.Point(222, 31)
        Me.Talent_CallofFlame.Name = "Talent_CallofFlame"
        Me.Talent_CallofFlame.Size = New System.Drawing.Size(121, 21)
        Me.Talent_CallofFlame.TabIndex = 21
        Me.Talent_CallofFlame.Text = "0"
        '
        'Talent_Concussion
        '
        Me.Talent_Concussion.FormattingEnabled = True
        Me.Talent_Concussion.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.Talent_Concussion.Location = New System.Drawing.Point(660, 3)
        Me.Talent_Concussion.Name = "Talent_Concussion"
        Me.Talent_Concussion.Size = New System.Drawing.Size(121, 21)
        Me.Talent_Concussion.TabIndex = 25
        Me.Talent_Concussion.Text = "0"
        '
        'GoFTWCheckBox
        '
        Me.GoFTWCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GoFTWCheckBox.AutoSize = True
        Me.GoFTWCheckBox.Location = New System.Drawing.Point(222, 257)
        Me.GoFTWCheckBox.Name = "GoFTWCheckBox"
        Me.GoFTWCheckBox.Size = New System.Drawing.Size(131, 17)
        Me.GoFTWCheckBox.TabIndex = 40
        Me.GoFTWCheckBox.Text = "- Glyph of FT Weapon"
        Me.GoFTWCheckBox.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(89, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Acuity:"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(515, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Concussion:"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(73, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Call of Flame:"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(496, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(102, 13)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "Elemental Precision:"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(67, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 13)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "Rolling Thunder:"
        '
        'Talent_Acuity
        '
        Me.Talent_Acuity.FormattingEnabled = True
        Me.Talent_Acuity.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.Talent_Acuity.Location = New System.Drawing.Point(222, 3)
        Me.Talent_Acuity.Name = "Talent_Acuity"
        Me.Talent_Acuity.Size = New System.Drawing.Size(121, 21)
        Me.Talent_Acuity.TabIndex = 20
        Me.Talent_Acuity.Text = "0"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(515, 63)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "Lava Flows:"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(77, 91)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Fulmination:"
        '
        'GoSCheckBox
        '
        Me.GoSCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GoSCheckBox.AutoSize = True
        Me.GoSCheckBox.Location = New System.Drawing.Point(222, 313)
        Me.GoSCheckBox.Name = "GoSCheckBox"
        Me.GoSCheckBox.Size = New System.Drawing.Size(118, 17)
        Me.GoSCheckBox.TabIndex = 42
        Me.GoSCheckBox.Text = "- Glyph of Shocking"
        Me.GoSCheckBox.UseVisualStyleBackColor = True
        '
        'GoLBCheckBox
        '
        Me.GoLBCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GoLBCheckBox.AutoSize = True
        Me.GoLBCheckBox.Location = New System.Drawing.Point(441, 285)
        Me.GoLBCheckBox.Name = "GoLBCheckBox"
        Me.GoLBCheckBox.Size = New System.Drawing.Size(140, 17)
        Me.GoLBCheckBox.TabIndex = 44
        Me.GoLBCheckBox.Text = "- Glyph of Lightning Bolt"
        Me.GoLBCheckBox.UseVisualStyleBackColor = True
        '
        'GoLCheckBox
        '
        Me.GoLCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GoLCheckBox.AutoSize = True
        Me.GoLCheckBox.Location = New System.Drawing.Point(222, 285)
        Me.GoLCheckBox.Name = "GoLCheckBox"
        Me.GoLCheckBox.Size = New System.Drawing.Size(127, 17)
        Me.GoLCheckBox.TabIndex = 41
        Me.GoLCheckBox.Text = "- Glyph of Lava Burst"
        Me.GoLCheckBox.UseVisualStyleBackColor = True
        '
        'GoFSCheckBox
        '
        Me.GoFSCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GoFSCheckBox.AutoSize = True
        Me.GoFSCheckBox.Location = New System.Drawing.Point(441, 257)
        Me.GoFSCheckBox.Name = "GoFSCheckBox"
        Me.GoFSCheckBox.Size = New System.Drawing.Size(135, 17)
        Me.GoFSCheckBox.TabIndex = 43
        Me.GoFSCheckBox.Text = "- Glyph of Flame Shock"
        Me.GoFSCheckBox.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(515, 91)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 13)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Lava Surge:"
        '
        'Talent_LavaSurge
        '
        Me.Talent_LavaSurge.FormattingEnabled = True
        Me.Talent_LavaSurge.Items.AddRange(New Object() {"0", "1", "2"})
        Me.Talent_LavaSurge.Location = New System.Drawing.Point(660, 87)
        Me.Talent_LavaSurge.Name = "Talent_LavaSurge"
        Me.Talent_LavaSurge.Size = New System.Drawing.Size(121, 21)
        Me.Talent_LavaSurge.TabIndex = 28
        Me.Talent_LavaSurge.Text = "0"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(57, 119)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(105, 13)
        Me.Label28.TabIndex = 39
        Me.Label28.Text = "Elemental Weapons:"
        '
        'Talent_ElementalWeapons
        '
        Me.Talent_ElementalWeapons.FormattingEnabled = True
        Me.Talent_ElementalWeapons.Items.AddRange(New Object() {"0", "1", "2"})
        Me.Talent_ElementalWeapons.Location = New System.Drawing.Point(222, 115)
        Me.Talent_ElementalWeapons.Name = "Talent_ElementalWeapons"
        Me.Talent_ElementalWeapons.Size = New System.Drawing.Size(121, 21)
        Me.Talent_ElementalWeapons.TabIndex = 24
        Me.Talent_ElementalWeapons.Text = "0"
        '
        'Combat
        '
        Me.Combat.Controls.Add(Me.TableLayoutPanel6)
        Me.Combat.Controls.Add(Me.TableLayoutPanel2)
        Me.Combat.Location = New System.Drawing.Point(4, 22)
        Me.Combat.Name = "Combat"
        Me.Combat.Padding = New System.Windows.Forms.Padding(3)
        Me.Combat.Size = New System.Drawing.Size(888, 482)
        Me.Combat.TabIndex = 3
        Me.Combat.Text = "Combat"
        Me.Combat.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Spells_ES, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Spells_LB, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Spells_UE, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Spells_CL, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Spells_LvB, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Spells_FS, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.doModel, 1, 4)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 6
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(879, 139)
        Me.TableLayoutPanel6.TabIndex = 1
        '
        'Spells_ES
        '
        Me.Spells_ES.AutoSize = True
        Me.Spells_ES.Location = New System.Drawing.Point(485, 49)
        Me.Spells_ES.Name = "Spells_ES"
        Me.Spells_ES.Size = New System.Drawing.Size(111, 17)
        Me.Spells_ES.TabIndex = 25
        Me.Spells_ES.Text = "- Use Earth Shock"
        Me.Spells_ES.UseVisualStyleBackColor = True
        '
        'Spells_LB
        '
        Me.Spells_LB.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Spells_LB.AutoSize = True
        Me.Spells_LB.Location = New System.Drawing.Point(90, 3)
        Me.Spells_LB.Name = "Spells_LB"
        Me.Spells_LB.Size = New System.Drawing.Size(118, 17)
        Me.Spells_LB.TabIndex = 20
        Me.Spells_LB.Text = "- Use Lightning Bolt"
        Me.Spells_LB.UseVisualStyleBackColor = True
        '
        'Spells_UE
        '
        Me.Spells_UE.AutoSize = True
        Me.Spells_UE.Location = New System.Drawing.Point(90, 49)
        Me.Spells_UE.Name = "Spells_UE"
        Me.Spells_UE.Size = New System.Drawing.Size(133, 17)
        Me.Spells_UE.TabIndex = 22
        Me.Spells_UE.Text = "- Use Unleash Element"
        Me.Spells_UE.UseVisualStyleBackColor = True
        '
        'Spells_CL
        '
        Me.Spells_CL.AutoSize = True
        Me.Spells_CL.Location = New System.Drawing.Point(485, 3)
        Me.Spells_CL.Name = "Spells_CL"
        Me.Spells_CL.Size = New System.Drawing.Size(127, 17)
        Me.Spells_CL.TabIndex = 23
        Me.Spells_CL.Text = "- Use Chain Lightning"
        Me.Spells_CL.UseVisualStyleBackColor = True
        '
        'Spells_LvB
        '
        Me.Spells_LvB.AutoSize = True
        Me.Spells_LvB.Location = New System.Drawing.Point(485, 26)
        Me.Spells_LvB.Name = "Spells_LvB"
        Me.Spells_LvB.Size = New System.Drawing.Size(105, 17)
        Me.Spells_LvB.TabIndex = 24
        Me.Spells_LvB.Text = "- Use Lava Burst"
        Me.Spells_LvB.UseVisualStyleBackColor = True
        '
        'Spells_FS
        '
        Me.Spells_FS.AutoSize = True
        Me.Spells_FS.Location = New System.Drawing.Point(90, 26)
        Me.Spells_FS.Name = "Spells_FS"
        Me.Spells_FS.Size = New System.Drawing.Size(113, 17)
        Me.Spells_FS.TabIndex = 21
        Me.Spells_FS.Text = "- Use Flame Shock"
        Me.Spells_FS.UseVisualStyleBackColor = True
        '
        'doModel
        '
        Me.doModel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.doModel.AutoSize = True
        Me.doModel.Checked = True
        Me.doModel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.doModel.Location = New System.Drawing.Point(90, 92)
        Me.doModel.Name = "doModel"
        Me.doModel.Size = New System.Drawing.Size(82, 17)
        Me.doModel.TabIndex = 12
        Me.doModel.Text = "- Use Model"
        Me.ToolTip1.SetToolTip(Me.doModel, "Use a static Model instead of a RNG Simulation")
        Me.doModel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MobLevel, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.FightLength, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.DefBlueGem, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.DefRedGem, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.DefYellowGem, 3, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.DefMetaGem, 3, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label16, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Latency, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label78, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.instaLatency, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label66, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ClearcastUptime, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label24, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.DefPrisGem, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.LavaSurgeBenefit, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label25, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.RollingThunderRamp, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label26, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.FulmCharge, 1, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 148)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 10
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(879, 331)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(50, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Fight Length (minutes):"
        '
        'MobLevel
        '
        Me.MobLevel.FormattingEnabled = True
        Me.MobLevel.Items.AddRange(New Object() {"+0", "+1", "+2", "+3"})
        Me.MobLevel.Location = New System.Drawing.Point(222, 30)
        Me.MobLevel.Name = "MobLevel"
        Me.MobLevel.Size = New System.Drawing.Size(100, 21)
        Me.MobLevel.TabIndex = 41
        Me.MobLevel.Text = "+0"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(80, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Mob Level:"
        '
        'FightLength
        '
        Me.FightLength.Location = New System.Drawing.Point(222, 3)
        Me.FightLength.Name = "FightLength"
        Me.FightLength.Size = New System.Drawing.Size(100, 21)
        Me.FightLength.TabIndex = 40
        Me.FightLength.Text = "5"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Default Blue Gem:"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(496, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Default Yellow Gem:"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(63, 182)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = "Default Red Gem:"
        '
        'DefBlueGem
        '
        Me.DefBlueGem.FormattingEnabled = True
        Me.DefBlueGem.Items.AddRange(New Object() {"None"})
        Me.DefBlueGem.Location = New System.Drawing.Point(222, 151)
        Me.DefBlueGem.Name = "DefBlueGem"
        Me.DefBlueGem.Size = New System.Drawing.Size(156, 21)
        Me.DefBlueGem.Sorted = True
        Me.DefBlueGem.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.DefBlueGem, "Default gem for Comparison (F5)")
        '
        'DefRedGem
        '
        Me.DefRedGem.FormattingEnabled = True
        Me.DefRedGem.Items.AddRange(New Object() {"None"})
        Me.DefRedGem.Location = New System.Drawing.Point(222, 178)
        Me.DefRedGem.Name = "DefRedGem"
        Me.DefRedGem.Size = New System.Drawing.Size(156, 21)
        Me.DefRedGem.Sorted = True
        Me.DefRedGem.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.DefRedGem, "Default gem for Comparison (F5)")
        '
        'DefYellowGem
        '
        Me.DefYellowGem.FormattingEnabled = True
        Me.DefYellowGem.Items.AddRange(New Object() {"None"})
        Me.DefYellowGem.Location = New System.Drawing.Point(660, 151)
        Me.DefYellowGem.Name = "DefYellowGem"
        Me.DefYellowGem.Size = New System.Drawing.Size(156, 21)
        Me.DefYellowGem.Sorted = True
        Me.DefYellowGem.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.DefYellowGem, "Default gem for Comparison (F5)")
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(499, 182)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 13)
        Me.Label17.TabIndex = 81
        Me.Label17.Text = "Default Meta Gem:"
        '
        'DefMetaGem
        '
        Me.DefMetaGem.FormattingEnabled = True
        Me.DefMetaGem.Location = New System.Drawing.Point(660, 178)
        Me.DefMetaGem.Name = "DefMetaGem"
        Me.DefMetaGem.Size = New System.Drawing.Size(156, 21)
        Me.DefMetaGem.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.DefMetaGem, "Default gem for Comparison (F5)")
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(491, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 13)
        Me.Label16.TabIndex = 83
        Me.Label16.Text = "Precast Latency (ms):"
        '
        'Latency
        '
        Me.Latency.Location = New System.Drawing.Point(660, 3)
        Me.Latency.Name = "Latency"
        Me.Latency.Size = New System.Drawing.Size(100, 21)
        Me.Latency.TabIndex = 42
        Me.Latency.Text = "0"
        '
        'Label78
        '
        Me.Label78.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(480, 34)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(134, 13)
        Me.Label78.TabIndex = 85
        Me.Label78.Text = "Instant cast Latency (ms):"
        '
        'instaLatency
        '
        Me.instaLatency.Location = New System.Drawing.Point(660, 30)
        Me.instaLatency.Name = "instaLatency"
        Me.instaLatency.Size = New System.Drawing.Size(100, 21)
        Me.instaLatency.TabIndex = 43
        Me.instaLatency.Text = "0"
        '
        'Label66
        '
        Me.Label66.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(56, 81)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(106, 13)
        Me.Label66.TabIndex = 72
        Me.Label66.Text = "Clearcasting Uptime:"
        '
        'ClearcastUptime
        '
        Me.ClearcastUptime.Location = New System.Drawing.Point(222, 77)
        Me.ClearcastUptime.Name = "ClearcastUptime"
        Me.ClearcastUptime.Size = New System.Drawing.Size(100, 21)
        Me.ClearcastUptime.TabIndex = 50
        Me.ClearcastUptime.Text = "0.70"
        Me.ToolTip1.SetToolTip(Me.ClearcastUptime, "Average CC uptime (Model only)")
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(52, 209)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(115, 13)
        Me.Label24.TabIndex = 87
        Me.Label24.Text = "Default Prismatic Gem:"
        '
        'DefPrisGem
        '
        Me.DefPrisGem.FormattingEnabled = True
        Me.DefPrisGem.Location = New System.Drawing.Point(222, 205)
        Me.DefPrisGem.Name = "DefPrisGem"
        Me.DefPrisGem.Size = New System.Drawing.Size(156, 21)
        Me.DefPrisGem.Sorted = True
        Me.DefPrisGem.TabIndex = 62
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(496, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "Lava Surge Benefit:"
        '
        'LavaSurgeBenefit
        '
        Me.LavaSurgeBenefit.Location = New System.Drawing.Point(660, 77)
        Me.LavaSurgeBenefit.Name = "LavaSurgeBenefit"
        Me.LavaSurgeBenefit.Size = New System.Drawing.Size(100, 21)
        Me.LavaSurgeBenefit.TabIndex = 52
        Me.LavaSurgeBenefit.Text = "1.96"
        Me.ToolTip1.SetToolTip(Me.LavaSurgeBenefit, "Average time removed from Lava Burst's " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cooldown due to Lava Surge procs (M" & _
                "odel only)")
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(477, 108)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(140, 13)
        Me.Label25.TabIndex = 91
        Me.Label25.Text = "Rolling Thunder Ramp Time:"
        '
        'RollingThunderRamp
        '
        Me.RollingThunderRamp.Location = New System.Drawing.Point(660, 104)
        Me.RollingThunderRamp.Name = "RollingThunderRamp"
        Me.RollingThunderRamp.Size = New System.Drawing.Size(100, 21)
        Me.RollingThunderRamp.TabIndex = 53
        Me.RollingThunderRamp.Text = "13.2"
        Me.ToolTip1.SetToolTip(Me.RollingThunderRamp, "Average time it takes to ramp up enough charges" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to cast Fulmination (Model only)")
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(17, 108)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(185, 13)
        Me.Label26.TabIndex = 93
        Me.Label26.Text = "# of charges to build for Fulmination:"
        '
        'FulmCharge
        '
        Me.FulmCharge.FormattingEnabled = True
        Me.FulmCharge.Items.AddRange(New Object() {"6", "9"})
        Me.FulmCharge.Location = New System.Drawing.Point(222, 104)
        Me.FulmCharge.Name = "FulmCharge"
        Me.FulmCharge.Size = New System.Drawing.Size(100, 21)
        Me.FulmCharge.TabIndex = 51
        Me.FulmCharge.Text = "6"
        Me.ToolTip1.SetToolTip(Me.FulmCharge, "Earth Shock will only be used when reach " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the appropriate amount of Lightning S" & _
                "hield" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "charges.")
        '
        'Buffs
        '
        Me.Buffs.Controls.Add(Me.TableLayoutPanel5)
        Me.Buffs.Controls.Add(Me.TableLayoutPanel4)
        Me.Buffs.Location = New System.Drawing.Point(4, 22)
        Me.Buffs.Name = "Buffs"
        Me.Buffs.Padding = New System.Windows.Forms.Padding(3)
        Me.Buffs.Size = New System.Drawing.Size(888, 482)
        Me.Buffs.TabIndex = 2
        Me.Buffs.Text = "Buffs"
        Me.Buffs.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 4
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label54, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label59, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label57, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label55, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label56, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.AddSpellDmg, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.AddCritRate, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.AddHasteRate, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.AddHitRate, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.AddCritPerc, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label30, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.AddMastRate, 3, 2)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 172)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(882, 173)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'Label54
        '
        Me.Label54.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(47, 7)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(125, 13)
        Me.Label54.TabIndex = 61
        Me.Label54.Text = "Additional Spell Damage:"
        '
        'Label59
        '
        Me.Label59.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(54, 34)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(112, 13)
        Me.Label59.TabIndex = 65
        Me.Label59.Text = "Additional Crit Rating:"
        '
        'Label57
        '
        Me.Label57.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(48, 61)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(123, 13)
        Me.Label57.TabIndex = 69
        Me.Label57.Text = "Additional Haste Rating:"
        '
        'Label55
        '
        Me.Label55.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(496, 7)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(108, 13)
        Me.Label55.TabIndex = 67
        Me.Label55.Text = "Additional Hit Rating:"
        '
        'Label56
        '
        Me.Label56.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(504, 34)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(92, 13)
        Me.Label56.TabIndex = 63
        Me.Label56.Text = "Additional Crit %:"
        '
        'AddSpellDmg
        '
        Me.AddSpellDmg.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddSpellDmg.Location = New System.Drawing.Point(223, 3)
        Me.AddSpellDmg.Name = "AddSpellDmg"
        Me.AddSpellDmg.Size = New System.Drawing.Size(100, 21)
        Me.AddSpellDmg.TabIndex = 40
        Me.AddSpellDmg.Text = "0"
        '
        'AddCritRate
        '
        Me.AddCritRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddCritRate.Location = New System.Drawing.Point(223, 30)
        Me.AddCritRate.Name = "AddCritRate"
        Me.AddCritRate.Size = New System.Drawing.Size(100, 21)
        Me.AddCritRate.TabIndex = 41
        Me.AddCritRate.Text = "0"
        '
        'AddHasteRate
        '
        Me.AddHasteRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddHasteRate.Location = New System.Drawing.Point(223, 57)
        Me.AddHasteRate.Name = "AddHasteRate"
        Me.AddHasteRate.Size = New System.Drawing.Size(100, 21)
        Me.AddHasteRate.TabIndex = 42
        Me.AddHasteRate.Text = "0"
        '
        'AddHitRate
        '
        Me.AddHitRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddHitRate.Location = New System.Drawing.Point(663, 3)
        Me.AddHitRate.Name = "AddHitRate"
        Me.AddHitRate.Size = New System.Drawing.Size(100, 21)
        Me.AddHitRate.TabIndex = 43
        Me.AddHitRate.Text = "0"
        '
        'AddCritPerc
        '
        Me.AddCritPerc.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddCritPerc.Location = New System.Drawing.Point(663, 30)
        Me.AddCritPerc.Name = "AddCritPerc"
        Me.AddCritPerc.Size = New System.Drawing.Size(100, 21)
        Me.AddCritPerc.TabIndex = 44
        Me.AddCritPerc.Text = "0"
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(483, 61)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(134, 13)
        Me.Label30.TabIndex = 71
        Me.Label30.Text = "Additional Mastery Rating:"
        '
        'AddMastRate
        '
        Me.AddMastRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddMastRate.Location = New System.Drawing.Point(663, 57)
        Me.AddMastRate.Name = "AddMastRate"
        Me.AddMastRate.Size = New System.Drawing.Size(100, 21)
        Me.AddMastRate.TabIndex = 45
        Me.AddMastRate.Text = "0"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.FlameTongueWeapon, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.CurseofElements, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.WrathofAir, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.WintersChill, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TotemicWrath, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Heroism, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.MailSpecialization, 2, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 6
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(882, 117)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'FlameTongueWeapon
        '
        Me.FlameTongueWeapon.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FlameTongueWeapon.AutoSize = True
        Me.FlameTongueWeapon.Checked = True
        Me.FlameTongueWeapon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FlameTongueWeapon.Location = New System.Drawing.Point(91, 3)
        Me.FlameTongueWeapon.Name = "FlameTongueWeapon"
        Me.FlameTongueWeapon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlameTongueWeapon.Size = New System.Drawing.Size(138, 17)
        Me.FlameTongueWeapon.TabIndex = 20
        Me.FlameTongueWeapon.Text = "- Flametongue Weapon"
        Me.FlameTongueWeapon.UseVisualStyleBackColor = True
        '
        'CurseofElements
        '
        Me.CurseofElements.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CurseofElements.AutoSize = True
        Me.CurseofElements.Location = New System.Drawing.Point(91, 72)
        Me.CurseofElements.Name = "CurseofElements"
        Me.CurseofElements.Size = New System.Drawing.Size(153, 17)
        Me.CurseofElements.TabIndex = 23
        Me.CurseofElements.Text = "- 8% Spell Damage Debuff"
        Me.ToolTip1.SetToolTip(Me.CurseofElements, "Provided by mages, warlocks, and death knights.")
        Me.CurseofElements.UseVisualStyleBackColor = True
        '
        'WrathofAir
        '
        Me.WrathofAir.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.WrathofAir.AutoSize = True
        Me.WrathofAir.Location = New System.Drawing.Point(487, 49)
        Me.WrathofAir.Name = "WrathofAir"
        Me.WrathofAir.Size = New System.Drawing.Size(132, 17)
        Me.WrathofAir.TabIndex = 26
        Me.WrathofAir.Text = "- 5% Increased Haste"
        Me.ToolTip1.SetToolTip(Me.WrathofAir, "Provided by you, druids, priests, and warlocks.")
        Me.WrathofAir.UseVisualStyleBackColor = True
        '
        'WintersChill
        '
        Me.WintersChill.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.WintersChill.AutoSize = True
        Me.WintersChill.Location = New System.Drawing.Point(91, 49)
        Me.WintersChill.Name = "WintersChill"
        Me.WintersChill.Size = New System.Drawing.Size(121, 17)
        Me.WintersChill.TabIndex = 22
        Me.WintersChill.Text = "- 5% Increased Crit"
        Me.ToolTip1.SetToolTip(Me.WintersChill, "Provided by mages and warlocks")
        Me.WintersChill.UseVisualStyleBackColor = True
        '
        'TotemicWrath
        '
        Me.TotemicWrath.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TotemicWrath.AutoSize = True
        Me.TotemicWrath.Location = New System.Drawing.Point(487, 26)
        Me.TotemicWrath.Name = "TotemicWrath"
        Me.TotemicWrath.Size = New System.Drawing.Size(122, 17)
        Me.TotemicWrath.TabIndex = 25
        Me.TotemicWrath.Tag = ""
        Me.TotemicWrath.Text = "- 10% Increased SP"
        Me.ToolTip1.SetToolTip(Me.TotemicWrath, "Provided by you and warlocks.")
        Me.TotemicWrath.UseVisualStyleBackColor = True
        '
        'Heroism
        '
        Me.Heroism.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Heroism.AutoSize = True
        Me.Heroism.Location = New System.Drawing.Point(91, 26)
        Me.Heroism.Name = "Heroism"
        Me.Heroism.Size = New System.Drawing.Size(71, 17)
        Me.Heroism.TabIndex = 21
        Me.Heroism.Text = "- Heroism"
        Me.Heroism.UseVisualStyleBackColor = True
        '
        'MailSpecialization
        '
        Me.MailSpecialization.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MailSpecialization.AutoSize = True
        Me.MailSpecialization.Location = New System.Drawing.Point(487, 3)
        Me.MailSpecialization.Name = "MailSpecialization"
        Me.MailSpecialization.Size = New System.Drawing.Size(118, 17)
        Me.MailSpecialization.TabIndex = 24
        Me.MailSpecialization.Text = "- Mail Specialization"
        Me.ToolTip1.SetToolTip(Me.MailSpecialization, "5% bonus to Intellect")
        Me.MailSpecialization.UseVisualStyleBackColor = True
        '
        'Results
        '
        Me.Results.Controls.Add(Me.TextBox1)
        Me.Results.Location = New System.Drawing.Point(4, 22)
        Me.Results.Name = "Results"
        Me.Results.Padding = New System.Windows.Forms.Padding(3)
        Me.Results.Size = New System.Drawing.Size(888, 482)
        Me.Results.TabIndex = 5
        Me.Results.Text = "Results"
        Me.Results.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(882, 476)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "DPS for Event:"
        '
        'DPSforCycle
        '
        Me.DPSforCycle.Location = New System.Drawing.Point(122, 39)
        Me.DPSforCycle.Name = "DPSforCycle"
        Me.DPSforCycle.ReadOnly = True
        Me.DPSforCycle.Size = New System.Drawing.Size(100, 21)
        Me.DPSforCycle.TabIndex = 0
        Me.DPSforCycle.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Effective Crit Rate:"
        '
        'EffectiveCritRate
        '
        Me.EffectiveCritRate.Location = New System.Drawing.Point(122, 66)
        Me.EffectiveCritRate.Name = "EffectiveCritRate"
        Me.EffectiveCritRate.ReadOnly = True
        Me.EffectiveCritRate.Size = New System.Drawing.Size(100, 21)
        Me.EffectiveCritRate.TabIndex = 0
        Me.EffectiveCritRate.TabStop = False
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(774, 93)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(110, 21)
        Me.ClearButton.TabIndex = 5
        Me.ClearButton.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.ClearButton, "Clear results pane.")
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'EffectiveHitRate
        '
        Me.EffectiveHitRate.Location = New System.Drawing.Point(122, 93)
        Me.EffectiveHitRate.Name = "EffectiveHitRate"
        Me.EffectiveHitRate.ReadOnly = True
        Me.EffectiveHitRate.Size = New System.Drawing.Size(100, 21)
        Me.EffectiveHitRate.TabIndex = 0
        Me.EffectiveHitRate.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Effective Hit Rate:"
        '
        'SS
        '
        Me.SS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SSLabel})
        Me.SS.Location = New System.Drawing.Point(0, 664)
        Me.SS.Name = "SS"
        Me.SS.Size = New System.Drawing.Size(896, 22)
        Me.SS.SizingGrip = False
        Me.SS.TabIndex = 15
        Me.SS.Text = "StatusStrip1"
        '
        'SSLabel
        '
        Me.SSLabel.Name = "SSLabel"
        Me.SSLabel.Size = New System.Drawing.Size(881, 17)
        Me.SSLabel.Spring = True
        Me.SSLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImportButton
        '
        Me.ImportButton.Location = New System.Drawing.Point(809, 39)
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.Size = New System.Drawing.Size(75, 21)
        Me.ImportButton.TabIndex = 2
        Me.ImportButton.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.ImportButton, "Import character data from the Armory")
        Me.ImportButton.UseVisualStyleBackColor = True
        '
        'RealmSelect
        '
        Me.RealmSelect.Location = New System.Drawing.Point(703, 66)
        Me.RealmSelect.Name = "RealmSelect"
        Me.RealmSelect.Size = New System.Drawing.Size(100, 21)
        Me.RealmSelect.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(657, 69)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 13)
        Me.Label48.TabIndex = 18
        Me.Label48.Text = "Realm:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(659, 42)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(38, 13)
        Me.Label49.TabIndex = 19
        Me.Label49.Text = "Name:"
        '
        'CharSelect
        '
        Me.CharSelect.Location = New System.Drawing.Point(703, 39)
        Me.CharSelect.Name = "CharSelect"
        Me.CharSelect.Size = New System.Drawing.Size(100, 21)
        Me.CharSelect.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(131, 24)
        Me.MenuStrip1.TabIndex = 21
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadSavedDataToolStripMenuItem, Me.SaveCharacterDataToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(36, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'LoadSavedDataToolStripMenuItem
        '
        Me.LoadSavedDataToolStripMenuItem.Name = "LoadSavedDataToolStripMenuItem"
        Me.LoadSavedDataToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.LoadSavedDataToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.LoadSavedDataToolStripMenuItem.Text = "Load Character Data"
        '
        'SaveCharacterDataToolStripMenuItem
        '
        Me.SaveCharacterDataToolStripMenuItem.Name = "SaveCharacterDataToolStripMenuItem"
        Me.SaveCharacterDataToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.SaveCharacterDataToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.SaveCharacterDataToolStripMenuItem.Text = "Save Character Data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(202, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GearToolStripMenuItem, Me.EditorToolStripMenuItem, Me.ToolStripSeparator2, Me.ComparisonToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.ToolStripMenuItem1.Text = "Data"
        '
        'GearToolStripMenuItem
        '
        Me.GearToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GearToolStripMenuItem1, Me.GemToolStripMenuItem1})
        Me.GearToolStripMenuItem.Name = "GearToolStripMenuItem"
        Me.GearToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.GearToolStripMenuItem.Text = "Import"
        '
        'GearToolStripMenuItem1
        '
        Me.GearToolStripMenuItem1.Name = "GearToolStripMenuItem1"
        Me.GearToolStripMenuItem1.Size = New System.Drawing.Size(104, 22)
        Me.GearToolStripMenuItem1.Text = "Gear"
        '
        'GemToolStripMenuItem1
        '
        Me.GemToolStripMenuItem1.Name = "GemToolStripMenuItem1"
        Me.GemToolStripMenuItem1.Size = New System.Drawing.Size(104, 22)
        Me.GemToolStripMenuItem1.Text = "Gems"
        '
        'EditorToolStripMenuItem
        '
        Me.EditorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GearToolStripMenuItem2, Me.GemsToolStripMenuItem, Me.EnchantsToolStripMenuItem, Me.SocketBonusToolStripMenuItem})
        Me.EditorToolStripMenuItem.Name = "EditorToolStripMenuItem"
        Me.EditorToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.EditorToolStripMenuItem.Text = "Editor"
        '
        'GearToolStripMenuItem2
        '
        Me.GearToolStripMenuItem2.Name = "GearToolStripMenuItem2"
        Me.GearToolStripMenuItem2.Size = New System.Drawing.Size(149, 22)
        Me.GearToolStripMenuItem2.Text = "Gear"
        '
        'GemsToolStripMenuItem
        '
        Me.GemsToolStripMenuItem.Name = "GemsToolStripMenuItem"
        Me.GemsToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.GemsToolStripMenuItem.Text = "Gems"
        '
        'EnchantsToolStripMenuItem
        '
        Me.EnchantsToolStripMenuItem.Name = "EnchantsToolStripMenuItem"
        Me.EnchantsToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.EnchantsToolStripMenuItem.Text = "Enchants"
        '
        'SocketBonusToolStripMenuItem
        '
        Me.SocketBonusToolStripMenuItem.Name = "SocketBonusToolStripMenuItem"
        Me.SocketBonusToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.SocketBonusToolStripMenuItem.Text = "Socket Bonus"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(153, 6)
        '
        'ComparisonToolStripMenuItem
        '
        Me.ComparisonToolStripMenuItem.Name = "ComparisonToolStripMenuItem"
        Me.ComparisonToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ComparisonToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ComparisonToolStripMenuItem.Text = "Comparison"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ArmoryWorker
        '
        Me.ArmoryWorker.WorkerReportsProgress = True
        Me.ArmoryWorker.WorkerSupportsCancellation = True
        '
        'LoadChar
        '
        Me.LoadChar.DefaultExt = "char"
        Me.LoadChar.Filter = "Character File | *.char"
        Me.LoadChar.Title = "Load Character..."
        '
        'ZoneSelect
        '
        Me.ZoneSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZoneSelect.FormattingEnabled = True
        Me.ZoneSelect.Items.AddRange(New Object() {"US", "EU"})
        Me.ZoneSelect.Location = New System.Drawing.Point(809, 66)
        Me.ZoneSelect.Name = "ZoneSelect"
        Me.ZoneSelect.Size = New System.Drawing.Size(74, 21)
        Me.ZoneSelect.TabIndex = 3
        '
        'DiffDPSText
        '
        Me.DiffDPSText.Location = New System.Drawing.Point(245, 39)
        Me.DiffDPSText.Name = "DiffDPSText"
        Me.DiffDPSText.ReadOnly = True
        Me.DiffDPSText.Size = New System.Drawing.Size(60, 21)
        Me.DiffDPSText.TabIndex = 0
        Me.DiffDPSText.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DiffDPSText, "Difference of DPS from previous run")
        '
        'DiffCritText
        '
        Me.DiffCritText.Location = New System.Drawing.Point(245, 66)
        Me.DiffCritText.Name = "DiffCritText"
        Me.DiffCritText.ReadOnly = True
        Me.DiffCritText.Size = New System.Drawing.Size(60, 21)
        Me.DiffCritText.TabIndex = 0
        Me.DiffCritText.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DiffCritText, "Difference of Crit from previous run")
        '
        'DiffHitText
        '
        Me.DiffHitText.Location = New System.Drawing.Point(245, 93)
        Me.DiffHitText.Name = "DiffHitText"
        Me.DiffHitText.ReadOnly = True
        Me.DiffHitText.Size = New System.Drawing.Size(60, 21)
        Me.DiffHitText.TabIndex = 0
        Me.DiffHitText.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DiffHitText, "Difference of Hit from previous run")
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(370, 42)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(46, 13)
        Me.Label67.TabIndex = 25
        Me.Label67.Text = "+20 SP:"
        '
        'TenSPBox
        '
        Me.TenSPBox.Location = New System.Drawing.Point(422, 39)
        Me.TenSPBox.Name = "TenSPBox"
        Me.TenSPBox.ReadOnly = True
        Me.TenSPBox.Size = New System.Drawing.Size(57, 21)
        Me.TenSPBox.TabIndex = 0
        Me.TenSPBox.TabStop = False
        '
        'TenHitBox
        '
        Me.TenHitBox.Location = New System.Drawing.Point(538, 39)
        Me.TenHitBox.Name = "TenHitBox"
        Me.TenHitBox.ReadOnly = True
        Me.TenHitBox.Size = New System.Drawing.Size(57, 21)
        Me.TenHitBox.TabIndex = 0
        Me.TenHitBox.TabStop = False
        '
        'TenHasteBox
        '
        Me.TenHasteBox.Location = New System.Drawing.Point(422, 66)
        Me.TenHasteBox.Name = "TenHasteBox"
        Me.TenHasteBox.ReadOnly = True
        Me.TenHasteBox.Size = New System.Drawing.Size(57, 21)
        Me.TenHasteBox.TabIndex = 0
        Me.TenHasteBox.TabStop = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(485, 42)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(47, 13)
        Me.Label68.TabIndex = 29
        Me.Label68.Text = "+20 Hit:"
        '
        'TenCritBox
        '
        Me.TenCritBox.Location = New System.Drawing.Point(538, 66)
        Me.TenCritBox.Name = "TenCritBox"
        Me.TenCritBox.ReadOnly = True
        Me.TenCritBox.Size = New System.Drawing.Size(57, 21)
        Me.TenCritBox.TabIndex = 0
        Me.TenCritBox.TabStop = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(354, 69)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(62, 13)
        Me.Label69.TabIndex = 31
        Me.Label69.Text = "+20 Haste:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(481, 69)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(51, 13)
        Me.Label70.TabIndex = 32
        Me.Label70.Text = "+20 Crit:"
        '
        'TenBoxUpdate
        '
        Me.TenBoxUpdate.Enabled = False
        Me.TenBoxUpdate.Location = New System.Drawing.Point(538, 91)
        Me.TenBoxUpdate.Name = "TenBoxUpdate"
        Me.TenBoxUpdate.Size = New System.Drawing.Size(57, 21)
        Me.TenBoxUpdate.TabIndex = 6
        Me.TenBoxUpdate.Text = "Update"
        Me.TenBoxUpdate.UseVisualStyleBackColor = True
        '
        'TenBoxWorker
        '
        Me.TenBoxWorker.WorkerReportsProgress = True
        Me.TenBoxWorker.WorkerSupportsCancellation = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 75
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 75
        Me.ToolTip1.ReshowDelay = 15
        '
        'DiffOverText
        '
        Me.DiffOverText.Location = New System.Drawing.Point(245, 120)
        Me.DiffOverText.Name = "DiffOverText"
        Me.DiffOverText.ReadOnly = True
        Me.DiffOverText.Size = New System.Drawing.Size(60, 21)
        Me.DiffOverText.TabIndex = 0
        Me.DiffOverText.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DiffOverText, "Difference of Hit from previous run")
        '
        'TenMasteryBox
        '
        Me.TenMasteryBox.Location = New System.Drawing.Point(422, 93)
        Me.TenMasteryBox.Name = "TenMasteryBox"
        Me.TenMasteryBox.ReadOnly = True
        Me.TenMasteryBox.Size = New System.Drawing.Size(57, 21)
        Me.TenMasteryBox.TabIndex = 0
        Me.TenMasteryBox.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(343, 96)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 13)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "+20 Mastery:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(35, 123)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(81, 13)
        Me.Label50.TabIndex = 36
        Me.Label50.Text = "Overload Rate:"
        '
        'EffectiveMasteryRate
        '
        Me.EffectiveMasteryRate.Location = New System.Drawing.Point(122, 120)
        Me.EffectiveMasteryRate.Name = "EffectiveMasteryRate"
        Me.EffectiveMasteryRate.ReadOnly = True
        Me.EffectiveMasteryRate.Size = New System.Drawing.Size(100, 21)
        Me.EffectiveMasteryRate.TabIndex = 0
        Me.EffectiveMasteryRate.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 686)
        Me.Controls.Add(Me.DiffOverText)
        Me.Controls.Add(Me.EffectiveMasteryRate)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TenMasteryBox)
        Me.Controls.Add(Me.TenBoxUpdate)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.TenCritBox)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.TenHasteBox)
        Me.Controls.Add(Me.TenHitBox)
        Me.Controls.Add(Me.TenSPBox)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.DiffHitText)
        Me.Controls.Add(Me.DiffCritText)
        Me.Controls.Add(Me.DiffDPSText)
        Me.Controls.Add(Me.ZoneSelect)
        Me.Controls.Add(Me.CharSelect)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.RealmSelect)
        Me.Controls.Add(Me.ImportButton)
        Me.Controls.Add(Me.SS)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.EffectiveHitRate)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.EffectiveCritRate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DPSforCycle)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.FireButton)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(912, 724)
        Me.MinimumSize = New System.Drawing.Size(912, 724)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Elemental2"
        Me.TabControl1.ResumeLayout(False)
        Me.Character.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Talents.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Combat.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Buffs.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Results.ResumeLayout(False)
        Me.SS.ResumeLayout(False)
        Me.SS.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
