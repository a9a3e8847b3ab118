Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CritPercent = New System.Windows.Forms.TextBox()
        Me.FireButton = New System.Windows.Forms.Button()
        Me.BGWork = New System.ComponentModel.BackgroundWorker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Character = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.NeckCombo = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ShamanLevel = New System.Windows.Forms.ComboBox()
        Me.SpellPower = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.HasteRating = New System.Windows.Forms.TextBox()
        Me.HitRating = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.HeadCombo = New System.Windows.Forms.ComboBox()
        Me.ShouldersCombo = New System.Windows.Forms.ComboBox()
        Me.BackCombo = New System.Windows.Forms.ComboBox()
        Me.ChestCombo = New System.Windows.Forms.ComboBox()
        Me.WristCombo = New System.Windows.Forms.ComboBox()
        Me.MainHandCombo = New System.Windows.Forms.ComboBox()
        Me.OffHandCombo = New System.Windows.Forms.ComboBox()
        Me.RelicCombo = New System.Windows.Forms.ComboBox()
        Me.HandsCombo = New System.Windows.Forms.ComboBox()
        Me.WaistCombo = New System.Windows.Forms.ComboBox()
        Me.LegsCombo = New System.Windows.Forms.ComboBox()
        Me.FeetCombo = New System.Windows.Forms.ComboBox()
        Me.Finger1Combo = New System.Windows.Forms.ComboBox()
        Me.Finger2Combo = New System.Windows.Forms.ComboBox()
        Me.Trinket1Combo = New System.Windows.Forms.ComboBox()
        Me.Trinket2Combo = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.RaceSelect = New System.Windows.Forms.ComboBox()
        Me.HeadGemButt = New System.Windows.Forms.Button()
        Me.NeckGemButt = New System.Windows.Forms.Button()
        Me.ShoulderGemButt = New System.Windows.Forms.Button()
        Me.BackGemButt = New System.Windows.Forms.Button()
        Me.ChestGemButt = New System.Windows.Forms.Button()
        Me.WristGemButt = New System.Windows.Forms.Button()
        Me.MainHandGemButt = New System.Windows.Forms.Button()
        Me.OffhandGemButt = New System.Windows.Forms.Button()
        Me.RelicGemButt = New System.Windows.Forms.Button()
        Me.HandsGemButt = New System.Windows.Forms.Button()
        Me.WaistGemButt = New System.Windows.Forms.Button()
        Me.LegsGemButt = New System.Windows.Forms.Button()
        Me.FeetGemButt = New System.Windows.Forms.Button()
        Me.Finger1GemButt = New System.Windows.Forms.Button()
        Me.Finger2GemButt = New System.Windows.Forms.Button()
        Me.Trinket1GemButt = New System.Windows.Forms.Button()
        Me.Trinket2GemButt = New System.Windows.Forms.Button()
        Me.HeadEnchButt = New System.Windows.Forms.Button()
        Me.ShoulderEnchButt = New System.Windows.Forms.Button()
        Me.BackEnchButt = New System.Windows.Forms.Button()
        Me.ChestEnchButt = New System.Windows.Forms.Button()
        Me.WristEnchButt = New System.Windows.Forms.Button()
        Me.MainHandEnchButt = New System.Windows.Forms.Button()
        Me.OffHandEnchButt = New System.Windows.Forms.Button()
        Me.HandsEnchButt = New System.Windows.Forms.Button()
        Me.LegsEnchButt = New System.Windows.Forms.Button()
        Me.FeetEnchButt = New System.Windows.Forms.Button()
        Me.AddCritLabel = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.SetCombo = New System.Windows.Forms.ComboBox()
        Me.SetSaveButton = New System.Windows.Forms.Button()
        Me.SetLoadButton = New System.Windows.Forms.Button()
        Me.SetDeleteButton = New System.Windows.Forms.Button()
        Me.WaistEnchButt = New System.Windows.Forms.Button()
        Me.Talents = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BoomingEchoes = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Concussion = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CallofFlame = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ElementalFury = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CallofThunder = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ElementalPrecision = New System.Windows.Forms.ComboBox()
        Me.ElementalWeapons = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ThunderingStrikes = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.AncestralKnowledge = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Shamanism = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LavaFlows = New System.Windows.Forms.ComboBox()
        Me.LightningOverload = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.StormEarthFire = New System.Windows.Forms.ComboBox()
        Me.ElementalOath = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.GoLBCheckBox = New System.Windows.Forms.CheckBox()
        Me.GoFTWCheckBox = New System.Windows.Forms.CheckBox()
        Me.GoLCheckBox = New System.Windows.Forms.CheckBox()
        Me.GoToWCheckBox = New System.Windows.Forms.CheckBox()
        Me.Combat = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CycleSelect = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.doModel = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MobLevel = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.FightLength = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ClearcastUptime = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DefBlueGem = New System.Windows.Forms.ComboBox()
        Me.DefRedGem = New System.Windows.Forms.ComboBox()
        Me.DefYellowGem = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DefMetaGem = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Latency = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.instaLatency = New System.Windows.Forms.TextBox()
        Me.Buffs = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.AddSpellDmg = New System.Windows.Forms.TextBox()
        Me.AddCritRate = New System.Windows.Forms.TextBox()
        Me.AddHasteRate = New System.Windows.Forms.TextBox()
        Me.AddHitRate = New System.Windows.Forms.TextBox()
        Me.AddCritPerc = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlameTongueWeapon = New System.Windows.Forms.CheckBox()
        Me.TotemofWrath = New System.Windows.Forms.CheckBox()
        Me.CurseofElements = New System.Windows.Forms.CheckBox()
        Me.WintersChill = New System.Windows.Forms.CheckBox()
        Me.ImpMoonkinAura = New System.Windows.Forms.CheckBox()
        Me.Heroism = New System.Windows.Forms.CheckBox()
        Me.WrathofAir = New System.Windows.Forms.CheckBox()
        Me.EbonPlaguebringer = New System.Windows.Forms.CheckBox()
        Me.ImpFaerieFire = New System.Windows.Forms.CheckBox()
        Me.Results = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DPSforCycle = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.EffectiveCritRate = New System.Windows.Forms.TextBox()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.EffectiveHitRate = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SS = New System.Windows.Forms.StatusStrip()
        Me.SSLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ImportButton = New System.Windows.Forms.Button()
        Me.RealmSelect = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.CharSelect = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadSavedDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveCharacterDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GearToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GearToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnchantsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SocketBonusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComparisonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArmoryWorker = New System.ComponentModel.BackgroundWorker()
        Me.LoadChar = New System.Windows.Forms.OpenFileDialog()
        Me.ZoneSelect = New System.Windows.Forms.ComboBox()
        Me.DiffDPSText = New System.Windows.Forms.TextBox()
        Me.DiffCritText = New System.Windows.Forms.TextBox()
        Me.DiffHitText = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TenSPBox = New System.Windows.Forms.TextBox()
        Me.TenHitBox = New System.Windows.Forms.TextBox()
        Me.TenHasteBox = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TenCritBox = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TenBoxUpdate = New System.Windows.Forms.Button()
        Me.TenBoxWorker = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.Character.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Talents.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Combat.SuspendLayout()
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
        Me.Label1.Location = New System.Drawing.Point(11, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Spell Power:"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(464, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Crit %:"
        '
        'CritPercent
        '
        Me.CritPercent.Location = New System.Drawing.Point(532, 35)
        Me.CritPercent.Name = "CritPercent"
        Me.CritPercent.Size = New System.Drawing.Size(100, 21)
        Me.CritPercent.TabIndex = 11
        Me.CritPercent.Text = "0"
        '
        'FireButton
        '
        Me.FireButton.Location = New System.Drawing.Point(660, 91)
        Me.FireButton.Name = "FireButton"
        Me.FireButton.Size = New System.Drawing.Size(110, 23)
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
        Me.TabControl1.Location = New System.Drawing.Point(0, 155)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(896, 508)
        Me.TabControl1.TabIndex = 6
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
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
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
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.ShamanLevel, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.SpellPower, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.HasteRating, 6, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.HitRating, 1, 2)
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
        Me.TableLayoutPanel3.Controls.Add(Me.AddCritLabel, 7, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label61, 0, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.SetCombo, 1, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.SetSaveButton, 3, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.SetLoadButton, 4, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.SetDeleteButton, 5, 14)
        Me.TableLayoutPanel3.Controls.Add(Me.WaistEnchButt, 9, 5)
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
        Me.NeckCombo.Location = New System.Drawing.Point(91, 165)
        Me.NeckCombo.Name = "NeckCombo"
        Me.NeckCombo.Size = New System.Drawing.Size(259, 21)
        Me.NeckCombo.TabIndex = 16
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(463, 361)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 16
        Me.Label31.Text = "Trinket:"
        '
        'Label47
        '
        Me.Label47.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(463, 329)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(44, 13)
        Me.Label47.TabIndex = 17
        Me.Label47.Text = "Trinket:"
        '
        'Label46
        '
        Me.Label46.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(464, 297)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(41, 13)
        Me.Label46.TabIndex = 17
        Me.Label46.Text = "Finger:"
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(464, 265)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 13)
        Me.Label45.TabIndex = 17
        Me.Label45.Text = "Finger:"
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(468, 233)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 13)
        Me.Label44.TabIndex = 17
        Me.Label44.Text = "Feet:"
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(468, 201)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(33, 13)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Legs:"
        '
        'Label42
        '
        Me.Label42.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(466, 169)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(38, 13)
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "Waist:"
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(464, 137)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(41, 13)
        Me.Label41.TabIndex = 17
        Me.Label41.Text = "Hands:"
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(27, 393)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(33, 13)
        Me.Label40.TabIndex = 17
        Me.Label40.Text = "Relic:"
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(18, 361)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 13)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "Offhand:"
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(15, 329)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(57, 13)
        Me.Label38.TabIndex = 17
        Me.Label38.Text = "Mainhand:"
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(26, 297)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(36, 13)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "Wrist:"
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(24, 265)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 13)
        Me.Label36.TabIndex = 17
        Me.Label36.Text = "Chest:"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(26, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Level:"
        '
        'ShamanLevel
        '
        Me.ShamanLevel.FormattingEnabled = True
        Me.ShamanLevel.Items.AddRange(New Object() {"70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80"})
        Me.ShamanLevel.Location = New System.Drawing.Point(91, 3)
        Me.ShamanLevel.Name = "ShamanLevel"
        Me.ShamanLevel.Size = New System.Drawing.Size(100, 21)
        Me.ShamanLevel.TabIndex = 7
        '
        'SpellPower
        '
        Me.SpellPower.Location = New System.Drawing.Point(91, 35)
        Me.SpellPower.Name = "SpellPower"
        Me.SpellPower.Size = New System.Drawing.Size(100, 21)
        Me.SpellPower.TabIndex = 8
        Me.SpellPower.Text = "0"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Hit Rating:"
        '
        'HasteRating
        '
        Me.HasteRating.Location = New System.Drawing.Point(532, 67)
        Me.HasteRating.Name = "HasteRating"
        Me.HasteRating.Size = New System.Drawing.Size(100, 21)
        Me.HasteRating.TabIndex = 12
        Me.HasteRating.Text = "0"
        '
        'HitRating
        '
        Me.HitRating.Location = New System.Drawing.Point(91, 67)
        Me.HitRating.Name = "HitRating"
        Me.HitRating.Size = New System.Drawing.Size(100, 21)
        Me.HitRating.TabIndex = 9
        Me.HitRating.Text = "0"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(448, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Haste Rating:"
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(26, 137)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(36, 13)
        Me.Label32.TabIndex = 17
        Me.Label32.Text = "Head:"
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(27, 169)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 13)
        Me.Label33.TabIndex = 18
        Me.Label33.Text = "Neck:"
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(15, 201)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 13)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "Shoulders:"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(27, 233)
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
        Me.HeadCombo.Location = New System.Drawing.Point(91, 133)
        Me.HeadCombo.Name = "HeadCombo"
        Me.HeadCombo.Size = New System.Drawing.Size(259, 21)
        Me.HeadCombo.Sorted = True
        Me.HeadCombo.TabIndex = 13
        '
        'ShouldersCombo
        '
        Me.ShouldersCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.ShouldersCombo, 2)
        Me.ShouldersCombo.FormattingEnabled = True
        Me.ShouldersCombo.Location = New System.Drawing.Point(91, 197)
        Me.ShouldersCombo.Name = "ShouldersCombo"
        Me.ShouldersCombo.Size = New System.Drawing.Size(259, 21)
        Me.ShouldersCombo.TabIndex = 19
        '
        'BackCombo
        '
        Me.BackCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.BackCombo, 2)
        Me.BackCombo.FormattingEnabled = True
        Me.BackCombo.Location = New System.Drawing.Point(91, 229)
        Me.BackCombo.Name = "BackCombo"
        Me.BackCombo.Size = New System.Drawing.Size(259, 21)
        Me.BackCombo.TabIndex = 22
        '
        'ChestCombo
        '
        Me.ChestCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.ChestCombo, 2)
        Me.ChestCombo.FormattingEnabled = True
        Me.ChestCombo.Location = New System.Drawing.Point(91, 261)
        Me.ChestCombo.Name = "ChestCombo"
        Me.ChestCombo.Size = New System.Drawing.Size(259, 21)
        Me.ChestCombo.TabIndex = 25
        '
        'WristCombo
        '
        Me.WristCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.WristCombo, 2)
        Me.WristCombo.FormattingEnabled = True
        Me.WristCombo.Location = New System.Drawing.Point(91, 293)
        Me.WristCombo.Name = "WristCombo"
        Me.WristCombo.Size = New System.Drawing.Size(259, 21)
        Me.WristCombo.TabIndex = 28
        '
        'MainHandCombo
        '
        Me.MainHandCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.MainHandCombo, 2)
        Me.MainHandCombo.FormattingEnabled = True
        Me.MainHandCombo.Location = New System.Drawing.Point(91, 325)
        Me.MainHandCombo.Name = "MainHandCombo"
        Me.MainHandCombo.Size = New System.Drawing.Size(259, 21)
        Me.MainHandCombo.TabIndex = 31
        '
        'OffHandCombo
        '
        Me.OffHandCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.OffHandCombo, 2)
        Me.OffHandCombo.FormattingEnabled = True
        Me.OffHandCombo.Location = New System.Drawing.Point(91, 357)
        Me.OffHandCombo.Name = "OffHandCombo"
        Me.OffHandCombo.Size = New System.Drawing.Size(259, 21)
        Me.OffHandCombo.TabIndex = 34
        '
        'RelicCombo
        '
        Me.RelicCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.RelicCombo, 2)
        Me.RelicCombo.FormattingEnabled = True
        Me.RelicCombo.Location = New System.Drawing.Point(91, 389)
        Me.RelicCombo.Name = "RelicCombo"
        Me.RelicCombo.Size = New System.Drawing.Size(259, 21)
        Me.RelicCombo.TabIndex = 37
        '
        'HandsCombo
        '
        Me.HandsCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.HandsCombo, 2)
        Me.HandsCombo.FormattingEnabled = True
        Me.HandsCombo.Location = New System.Drawing.Point(532, 133)
        Me.HandsCombo.Name = "HandsCombo"
        Me.HandsCombo.Size = New System.Drawing.Size(259, 21)
        Me.HandsCombo.TabIndex = 40
        '
        'WaistCombo
        '
        Me.WaistCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.WaistCombo, 2)
        Me.WaistCombo.FormattingEnabled = True
        Me.WaistCombo.Location = New System.Drawing.Point(532, 165)
        Me.WaistCombo.Name = "WaistCombo"
        Me.WaistCombo.Size = New System.Drawing.Size(259, 21)
        Me.WaistCombo.TabIndex = 43
        '
        'LegsCombo
        '
        Me.LegsCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.LegsCombo, 2)
        Me.LegsCombo.FormattingEnabled = True
        Me.LegsCombo.Location = New System.Drawing.Point(532, 197)
        Me.LegsCombo.Name = "LegsCombo"
        Me.LegsCombo.Size = New System.Drawing.Size(259, 21)
        Me.LegsCombo.TabIndex = 46
        '
        'FeetCombo
        '
        Me.FeetCombo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.FeetCombo, 2)
        Me.FeetCombo.FormattingEnabled = True
        Me.FeetCombo.Location = New System.Drawing.Point(532, 229)
        Me.FeetCombo.Name = "FeetCombo"
        Me.FeetCombo.Size = New System.Drawing.Size(259, 21)
        Me.FeetCombo.TabIndex = 49
        '
        'Finger1Combo
        '
        Me.Finger1Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.Finger1Combo, 2)
        Me.Finger1Combo.FormattingEnabled = True
        Me.Finger1Combo.Location = New System.Drawing.Point(532, 261)
        Me.Finger1Combo.Name = "Finger1Combo"
        Me.Finger1Combo.Size = New System.Drawing.Size(259, 21)
        Me.Finger1Combo.TabIndex = 52
        '
        'Finger2Combo
        '
        Me.Finger2Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.Finger2Combo, 2)
        Me.Finger2Combo.FormattingEnabled = True
        Me.Finger2Combo.Location = New System.Drawing.Point(532, 293)
        Me.Finger2Combo.Name = "Finger2Combo"
        Me.Finger2Combo.Size = New System.Drawing.Size(259, 21)
        Me.Finger2Combo.TabIndex = 55
        '
        'Trinket1Combo
        '
        Me.Trinket1Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.Trinket1Combo, 2)
        Me.Trinket1Combo.FormattingEnabled = True
        Me.Trinket1Combo.Location = New System.Drawing.Point(532, 325)
        Me.Trinket1Combo.Name = "Trinket1Combo"
        Me.Trinket1Combo.Size = New System.Drawing.Size(259, 21)
        Me.Trinket1Combo.TabIndex = 58
        '
        'Trinket2Combo
        '
        Me.Trinket2Combo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.SetColumnSpan(Me.Trinket2Combo, 2)
        Me.Trinket2Combo.FormattingEnabled = True
        Me.Trinket2Combo.Location = New System.Drawing.Point(532, 357)
        Me.Trinket2Combo.Name = "Trinket2Combo"
        Me.Trinket2Combo.Size = New System.Drawing.Size(259, 21)
        Me.Trinket2Combo.TabIndex = 61
        '
        'Label51
        '
        Me.Label51.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(467, 9)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(35, 13)
        Me.Label51.TabIndex = 39
        Me.Label51.Text = "Race:"
        '
        'RaceSelect
        '
        Me.RaceSelect.FormattingEnabled = True
        Me.RaceSelect.Items.AddRange(New Object() {"Draenei", "Orc", "Tauren", "Troll"})
        Me.RaceSelect.Location = New System.Drawing.Point(532, 3)
        Me.RaceSelect.Name = "RaceSelect"
        Me.RaceSelect.Size = New System.Drawing.Size(100, 21)
        Me.RaceSelect.TabIndex = 10
        '
        'HeadGemButt
        '
        Me.HeadGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HeadGemButt.Location = New System.Drawing.Point(356, 132)
        Me.HeadGemButt.Name = "HeadGemButt"
        Me.HeadGemButt.Size = New System.Drawing.Size(38, 23)
        Me.HeadGemButt.TabIndex = 14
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
        Me.NeckGemButt.TabIndex = 17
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
        Me.ShoulderGemButt.TabIndex = 20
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
        Me.BackGemButt.TabIndex = 23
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
        Me.ChestGemButt.TabIndex = 26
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
        Me.WristGemButt.TabIndex = 29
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
        Me.MainHandGemButt.TabIndex = 32
        Me.MainHandGemButt.Text = "Gem"
        Me.MainHandGemButt.UseVisualStyleBackColor = True
        Me.MainHandGemButt.Visible = False
        '
        'OffhandGemButt
        '
        Me.OffhandGemButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OffhandGemButt.Location = New System.Drawing.Point(356, 356)
        Me.OffhandGemButt.Name = "OffhandGemButt"
        Me.OffhandGemButt.Size = New System.Drawing.Size(38, 23)
        Me.OffhandGemButt.TabIndex = 35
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
        Me.RelicGemButt.TabIndex = 38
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
        Me.HandsGemButt.TabIndex = 41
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
        Me.WaistGemButt.TabIndex = 44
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
        Me.LegsGemButt.TabIndex = 47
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
        Me.FeetGemButt.TabIndex = 50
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
        Me.Finger1GemButt.TabIndex = 53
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
        Me.Finger2GemButt.TabIndex = 56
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
        Me.Trinket1GemButt.TabIndex = 59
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
        Me.Trinket2GemButt.TabIndex = 62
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
        Me.HeadEnchButt.TabIndex = 15
        Me.HeadEnchButt.Text = "Ench"
        Me.HeadEnchButt.UseVisualStyleBackColor = True
        '
        'ShoulderEnchButt
        '
        Me.ShoulderEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ShoulderEnchButt.Location = New System.Drawing.Point(400, 196)
        Me.ShoulderEnchButt.Name = "ShoulderEnchButt"
        Me.ShoulderEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.ShoulderEnchButt.TabIndex = 21
        Me.ShoulderEnchButt.Text = "Ench"
        Me.ShoulderEnchButt.UseVisualStyleBackColor = True
        '
        'BackEnchButt
        '
        Me.BackEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BackEnchButt.Location = New System.Drawing.Point(400, 228)
        Me.BackEnchButt.Name = "BackEnchButt"
        Me.BackEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.BackEnchButt.TabIndex = 24
        Me.BackEnchButt.Text = "Ench"
        Me.BackEnchButt.UseVisualStyleBackColor = True
        '
        'ChestEnchButt
        '
        Me.ChestEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ChestEnchButt.Location = New System.Drawing.Point(400, 260)
        Me.ChestEnchButt.Name = "ChestEnchButt"
        Me.ChestEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.ChestEnchButt.TabIndex = 27
        Me.ChestEnchButt.Text = "Ench"
        Me.ChestEnchButt.UseVisualStyleBackColor = True
        '
        'WristEnchButt
        '
        Me.WristEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.WristEnchButt.Location = New System.Drawing.Point(400, 292)
        Me.WristEnchButt.Name = "WristEnchButt"
        Me.WristEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.WristEnchButt.TabIndex = 30
        Me.WristEnchButt.Text = "Ench"
        Me.WristEnchButt.UseVisualStyleBackColor = True
        '
        'MainHandEnchButt
        '
        Me.MainHandEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MainHandEnchButt.Location = New System.Drawing.Point(400, 324)
        Me.MainHandEnchButt.Name = "MainHandEnchButt"
        Me.MainHandEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.MainHandEnchButt.TabIndex = 33
        Me.MainHandEnchButt.Text = "Ench"
        Me.MainHandEnchButt.UseVisualStyleBackColor = True
        '
        'OffHandEnchButt
        '
        Me.OffHandEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OffHandEnchButt.Location = New System.Drawing.Point(400, 356)
        Me.OffHandEnchButt.Name = "OffHandEnchButt"
        Me.OffHandEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.OffHandEnchButt.TabIndex = 36
        Me.OffHandEnchButt.Text = "Ench"
        Me.OffHandEnchButt.UseVisualStyleBackColor = True
        '
        'HandsEnchButt
        '
        Me.HandsEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HandsEnchButt.Location = New System.Drawing.Point(844, 132)
        Me.HandsEnchButt.Name = "HandsEnchButt"
        Me.HandsEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.HandsEnchButt.TabIndex = 42
        Me.HandsEnchButt.Text = "Ench"
        Me.HandsEnchButt.UseVisualStyleBackColor = True
        '
        'LegsEnchButt
        '
        Me.LegsEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LegsEnchButt.Location = New System.Drawing.Point(844, 196)
        Me.LegsEnchButt.Name = "LegsEnchButt"
        Me.LegsEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.LegsEnchButt.TabIndex = 48
        Me.LegsEnchButt.Text = "Ench"
        Me.LegsEnchButt.UseVisualStyleBackColor = True
        '
        'FeetEnchButt
        '
        Me.FeetEnchButt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FeetEnchButt.Location = New System.Drawing.Point(844, 228)
        Me.FeetEnchButt.Name = "FeetEnchButt"
        Me.FeetEnchButt.Size = New System.Drawing.Size(38, 23)
        Me.FeetEnchButt.TabIndex = 51
        Me.FeetEnchButt.Text = "Ench"
        Me.FeetEnchButt.UseVisualStyleBackColor = True
        '
        'AddCritLabel
        '
        Me.AddCritLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddCritLabel.AutoSize = True
        Me.AddCritLabel.Location = New System.Drawing.Point(638, 41)
        Me.AddCritLabel.Name = "AddCritLabel"
        Me.AddCritLabel.Size = New System.Drawing.Size(13, 13)
        Me.AddCritLabel.TabIndex = 70
        Me.AddCritLabel.Text = "0"
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(30, 458)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(27, 13)
        Me.Label61.TabIndex = 72
        Me.Label61.Text = "Set:"
        '
        'SetCombo
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.SetCombo, 2)
        Me.SetCombo.FormattingEnabled = True
        Me.SetCombo.Location = New System.Drawing.Point(91, 451)
        Me.SetCombo.Name = "SetCombo"
        Me.SetCombo.Size = New System.Drawing.Size(259, 21)
        Me.SetCombo.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.SetCombo, "Current name or type in a name to create an item set")
        '
        'SetSaveButton
        '
        Me.SetSaveButton.Location = New System.Drawing.Point(356, 451)
        Me.SetSaveButton.Name = "SetSaveButton"
        Me.SetSaveButton.Size = New System.Drawing.Size(38, 23)
        Me.SetSaveButton.TabIndex = 65
        Me.SetSaveButton.Text = "S"
        Me.ToolTip1.SetToolTip(Me.SetSaveButton, "Save gear set")
        Me.SetSaveButton.UseVisualStyleBackColor = True
        '
        'SetLoadButton
        '
        Me.SetLoadButton.Location = New System.Drawing.Point(400, 451)
        Me.SetLoadButton.Name = "SetLoadButton"
        Me.SetLoadButton.Size = New System.Drawing.Size(38, 23)
        Me.SetLoadButton.TabIndex = 66
        Me.SetLoadButton.Text = "L"
        Me.ToolTip1.SetToolTip(Me.SetLoadButton, "Load gear set")
        Me.SetLoadButton.UseVisualStyleBackColor = True
        '
        'SetDeleteButton
        '
        Me.SetDeleteButton.Location = New System.Drawing.Point(444, 451)
        Me.SetDeleteButton.Name = "SetDeleteButton"
        Me.SetDeleteButton.Size = New System.Drawing.Size(38, 23)
        Me.SetDeleteButton.TabIndex = 67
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
        Me.WaistEnchButt.TabIndex = 45
        Me.WaistEnchButt.Text = "Ench"
        Me.WaistEnchButt.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel1.Controls.Add(Me.BoomingEchoes, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Concussion, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CallofFlame, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ElementalFury, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CallofThunder, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ElementalPrecision, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ElementalWeapons, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label52, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.ThunderingStrikes, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.AncestralKnowledge, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label58, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Shamanism, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label60, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.LavaFlows, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LightningOverload, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label50, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.StormEarthFire, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ElementalOath, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label71, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label75, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GoLBCheckBox, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.GoFTWCheckBox, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.GoLCheckBox, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.GoToWCheckBox, 2, 10)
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(882, 476)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'BoomingEchoes
        '
        Me.BoomingEchoes.FormattingEnabled = True
        Me.BoomingEchoes.Items.AddRange(New Object() {"0", "1", "2"})
        Me.BoomingEchoes.Location = New System.Drawing.Point(223, 87)
        Me.BoomingEchoes.Name = "BoomingEchoes"
        Me.BoomingEchoes.Size = New System.Drawing.Size(100, 21)
        Me.BoomingEchoes.TabIndex = 85
        Me.BoomingEchoes.Text = "0"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(77, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Concussion:"
        '
        'Concussion
        '
        Me.Concussion.FormattingEnabled = True
        Me.Concussion.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.Concussion.Location = New System.Drawing.Point(223, 3)
        Me.Concussion.Name = "Concussion"
        Me.Concussion.Size = New System.Drawing.Size(100, 21)
        Me.Concussion.TabIndex = 7
        Me.Concussion.Text = "0"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(514, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Call of Flame:"
        '
        'CallofFlame
        '
        Me.CallofFlame.FormattingEnabled = True
        Me.CallofFlame.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.CallofFlame.Location = New System.Drawing.Point(663, 3)
        Me.CallofFlame.Name = "CallofFlame"
        Me.CallofFlame.Size = New System.Drawing.Size(100, 21)
        Me.CallofFlame.TabIndex = 13
        Me.CallofFlame.Text = "0"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(69, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 13)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "Elemental Fury:"
        '
        'ElementalFury
        '
        Me.ElementalFury.FormattingEnabled = True
        Me.ElementalFury.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.ElementalFury.Location = New System.Drawing.Point(223, 31)
        Me.ElementalFury.Name = "ElementalFury"
        Me.ElementalFury.Size = New System.Drawing.Size(100, 21)
        Me.ElementalFury.TabIndex = 8
        Me.ElementalFury.Text = "0"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(508, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 13)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "Call of Thunder:"
        '
        'CallofThunder
        '
        Me.CallofThunder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CallofThunder.AutoSize = True
        Me.CallofThunder.Location = New System.Drawing.Point(663, 35)
        Me.CallofThunder.Name = "CallofThunder"
        Me.CallofThunder.Size = New System.Drawing.Size(15, 14)
        Me.CallofThunder.TabIndex = 14
        Me.CallofThunder.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(59, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(102, 13)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "Elemental Precision:"
        '
        'ElementalPrecision
        '
        Me.ElementalPrecision.FormattingEnabled = True
        Me.ElementalPrecision.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ElementalPrecision.Location = New System.Drawing.Point(223, 59)
        Me.ElementalPrecision.Name = "ElementalPrecision"
        Me.ElementalPrecision.Size = New System.Drawing.Size(100, 21)
        Me.ElementalPrecision.TabIndex = 9
        Me.ElementalPrecision.Text = "0"
        '
        'ElementalWeapons
        '
        Me.ElementalWeapons.FormattingEnabled = True
        Me.ElementalWeapons.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ElementalWeapons.Location = New System.Drawing.Point(663, 171)
        Me.ElementalWeapons.Name = "ElementalWeapons"
        Me.ElementalWeapons.Size = New System.Drawing.Size(100, 21)
        Me.ElementalWeapons.TabIndex = 12
        Me.ElementalWeapons.Text = "0"
        '
        'Label52
        '
        Me.Label52.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(497, 175)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(105, 13)
        Me.Label52.TabIndex = 64
        Me.Label52.Text = "Elemental Weapons:"
        '
        'ThunderingStrikes
        '
        Me.ThunderingStrikes.FormattingEnabled = True
        Me.ThunderingStrikes.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.ThunderingStrikes.Location = New System.Drawing.Point(223, 171)
        Me.ThunderingStrikes.Name = "ThunderingStrikes"
        Me.ThunderingStrikes.Size = New System.Drawing.Size(100, 21)
        Me.ThunderingStrikes.TabIndex = 17
        Me.ThunderingStrikes.Text = "0"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(60, 175)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 13)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Thundering Strikes:"
        '
        'AncestralKnowledge
        '
        Me.AncestralKnowledge.FormattingEnabled = True
        Me.AncestralKnowledge.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.AncestralKnowledge.Location = New System.Drawing.Point(663, 143)
        Me.AncestralKnowledge.Name = "AncestralKnowledge"
        Me.AncestralKnowledge.Size = New System.Drawing.Size(100, 21)
        Me.AncestralKnowledge.TabIndex = 11
        Me.AncestralKnowledge.Text = "0"
        '
        'Label58
        '
        Me.Label58.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(494, 147)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(111, 13)
        Me.Label58.TabIndex = 68
        Me.Label58.Text = "Ancestral Knowledge:"
        '
        'Shamanism
        '
        Me.Shamanism.FormattingEnabled = True
        Me.Shamanism.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.Shamanism.Location = New System.Drawing.Point(223, 143)
        Me.Shamanism.Name = "Shamanism"
        Me.Shamanism.Size = New System.Drawing.Size(100, 21)
        Me.Shamanism.TabIndex = 70
        Me.Shamanism.Text = "0"
        '
        'Label60
        '
        Me.Label60.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(78, 147)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(64, 13)
        Me.Label60.TabIndex = 69
        Me.Label60.Text = "Shamanism:"
        '
        'LavaFlows
        '
        Me.LavaFlows.FormattingEnabled = True
        Me.LavaFlows.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.LavaFlows.Location = New System.Drawing.Point(663, 115)
        Me.LavaFlows.Name = "LavaFlows"
        Me.LavaFlows.Size = New System.Drawing.Size(100, 21)
        Me.LavaFlows.TabIndex = 16
        Me.LavaFlows.Text = "0"
        '
        'LightningOverload
        '
        Me.LightningOverload.FormattingEnabled = True
        Me.LightningOverload.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.LightningOverload.Location = New System.Drawing.Point(223, 115)
        Me.LightningOverload.Name = "LightningOverload"
        Me.LightningOverload.Size = New System.Drawing.Size(100, 21)
        Me.LightningOverload.TabIndex = 10
        Me.LightningOverload.Text = "0"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(518, 119)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 46
        Me.Label22.Text = "Lava Flows:"
        '
        'Label50
        '
        Me.Label50.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(59, 119)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(101, 13)
        Me.Label50.TabIndex = 62
        Me.Label50.Text = "Lightning Overload:"
        '
        'StormEarthFire
        '
        Me.StormEarthFire.FormattingEnabled = True
        Me.StormEarthFire.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.StormEarthFire.Location = New System.Drawing.Point(663, 59)
        Me.StormEarthFire.Name = "StormEarthFire"
        Me.StormEarthFire.Size = New System.Drawing.Size(100, 21)
        Me.StormEarthFire.TabIndex = 78
        Me.StormEarthFire.Text = "0"
        '
        'ElementalOath
        '
        Me.ElementalOath.FormattingEnabled = True
        Me.ElementalOath.Items.AddRange(New Object() {"0", "1", "2"})
        Me.ElementalOath.Location = New System.Drawing.Point(663, 87)
        Me.ElementalOath.Name = "ElementalOath"
        Me.ElementalOath.Size = New System.Drawing.Size(100, 21)
        Me.ElementalOath.TabIndex = 15
        Me.ElementalOath.Text = "0"
        '
        'Label71
        '
        Me.Label71.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(493, 63)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(114, 13)
        Me.Label71.TabIndex = 77
        Me.Label71.Text = "Storm, Earth and Fire:"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(508, 91)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 13)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "Elemental Oath:"
        '
        'Label75
        '
        Me.Label75.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(66, 91)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(88, 13)
        Me.Label75.TabIndex = 84
        Me.Label75.Text = "Booming Echoes:"
        '
        'GoLBCheckBox
        '
        Me.GoLBCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GoLBCheckBox.AutoSize = True
        Me.GoLBCheckBox.Location = New System.Drawing.Point(223, 285)
        Me.GoLBCheckBox.Name = "GoLBCheckBox"
        Me.GoLBCheckBox.Size = New System.Drawing.Size(140, 17)
        Me.GoLBCheckBox.TabIndex = 26
        Me.GoLBCheckBox.Text = "- Glyph of Lightning Bolt"
        Me.GoLBCheckBox.UseVisualStyleBackColor = True
        '
        'GoFTWCheckBox
        '
        Me.GoFTWCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GoFTWCheckBox.AutoSize = True
        Me.GoFTWCheckBox.Location = New System.Drawing.Point(223, 257)
        Me.GoFTWCheckBox.Name = "GoFTWCheckBox"
        Me.GoFTWCheckBox.Size = New System.Drawing.Size(131, 17)
        Me.GoFTWCheckBox.TabIndex = 25
        Me.GoFTWCheckBox.Text = "- Glyph of FT Weapon"
        Me.GoFTWCheckBox.UseVisualStyleBackColor = True
        '
        'GoLCheckBox
        '
        Me.GoLCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.GoLCheckBox.AutoSize = True
        Me.GoLCheckBox.Location = New System.Drawing.Point(443, 257)
        Me.GoLCheckBox.Name = "GoLCheckBox"
        Me.GoLCheckBox.Size = New System.Drawing.Size(99, 17)
        Me.GoLCheckBox.TabIndex = 27
        Me.GoLCheckBox.Text = "- Glyph of Lava"
        Me.GoLCheckBox.UseVisualStyleBackColor = True
        '
        'GoToWCheckBox
        '
        Me.GoToWCheckBox.AutoSize = True
        Me.GoToWCheckBox.Location = New System.Drawing.Point(443, 283)
        Me.GoToWCheckBox.Name = "GoToWCheckBox"
        Me.GoToWCheckBox.Size = New System.Drawing.Size(152, 17)
        Me.GoToWCheckBox.TabIndex = 28
        Me.GoToWCheckBox.Text = "- Glyph of Totem of Wrath"
        Me.GoToWCheckBox.UseVisualStyleBackColor = True
        '
        'Combat
        '
        Me.Combat.Controls.Add(Me.TableLayoutPanel2)
        Me.Combat.Location = New System.Drawing.Point(4, 22)
        Me.Combat.Name = "Combat"
        Me.Combat.Padding = New System.Windows.Forms.Padding(3)
        Me.Combat.Size = New System.Drawing.Size(888, 482)
        Me.Combat.TabIndex = 3
        Me.Combat.Text = "Combat"
        Me.Combat.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.CycleSelect, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label29, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.doModel, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MobLevel, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.FightLength, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label66, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.ClearcastUptime, 3, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.DefBlueGem, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.DefRedGem, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.DefYellowGem, 3, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.DefMetaGem, 3, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Label16, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Latency, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label78, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.instaLatency, 3, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 13
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(882, 476)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(91, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Cycle:"
        '
        'CycleSelect
        '
        Me.CycleSelect.FormattingEnabled = True
        Me.CycleSelect.Items.AddRange(New Object() {"LB Spam", "LB/CL", "LB/LvB", "LB/CL/LvB"})
        Me.CycleSelect.Location = New System.Drawing.Point(223, 3)
        Me.CycleSelect.Name = "CycleSelect"
        Me.CycleSelect.Size = New System.Drawing.Size(100, 21)
        Me.CycleSelect.TabIndex = 7
        Me.CycleSelect.Text = "LB Spam"
        Me.ToolTip1.SetToolTip(Me.CycleSelect, "Select which spells to use")
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(520, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 13)
        Me.Label29.TabIndex = 60
        Me.Label29.Text = "Use model:"
        '
        'doModel
        '
        Me.doModel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.doModel.AutoSize = True
        Me.doModel.Checked = True
        Me.doModel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.doModel.Location = New System.Drawing.Point(663, 6)
        Me.doModel.Name = "doModel"
        Me.doModel.Size = New System.Drawing.Size(15, 14)
        Me.doModel.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.doModel, "Use a static Model instead of a RNG Simulation")
        Me.doModel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(50, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Fight Length (minutes):"
        '
        'MobLevel
        '
        Me.MobLevel.FormattingEnabled = True
        Me.MobLevel.Items.AddRange(New Object() {"+0", "+1", "+2", "+3"})
        Me.MobLevel.Location = New System.Drawing.Point(223, 57)
        Me.MobLevel.Name = "MobLevel"
        Me.MobLevel.Size = New System.Drawing.Size(100, 21)
        Me.MobLevel.TabIndex = 9
        Me.MobLevel.Text = "+0"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(80, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Mob Level:"
        '
        'FightLength
        '
        Me.FightLength.Location = New System.Drawing.Point(223, 30)
        Me.FightLength.Name = "FightLength"
        Me.FightLength.Size = New System.Drawing.Size(100, 21)
        Me.FightLength.TabIndex = 8
        Me.FightLength.Text = "5"
        '
        'Label66
        '
        Me.Label66.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(497, 128)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(106, 13)
        Me.Label66.TabIndex = 72
        Me.Label66.Text = "Clearcasting Uptime:"
        '
        'ClearcastUptime
        '
        Me.ClearcastUptime.Location = New System.Drawing.Point(663, 124)
        Me.ClearcastUptime.Name = "ClearcastUptime"
        Me.ClearcastUptime.Size = New System.Drawing.Size(100, 21)
        Me.ClearcastUptime.TabIndex = 74
        Me.ClearcastUptime.Text = "0.70"
        Me.ToolTip1.SetToolTip(Me.ClearcastUptime, "Average CC uptime on Model")
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Default Blue Gem:"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(498, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Default Yellow Gem:"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(64, 202)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = "Default Red Gem:"
        '
        'DefBlueGem
        '
        Me.DefBlueGem.FormattingEnabled = True
        Me.DefBlueGem.Items.AddRange(New Object() {"None"})
        Me.DefBlueGem.Location = New System.Drawing.Point(223, 171)
        Me.DefBlueGem.Name = "DefBlueGem"
        Me.DefBlueGem.Size = New System.Drawing.Size(156, 21)
        Me.DefBlueGem.Sorted = True
        Me.DefBlueGem.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.DefBlueGem, "Default gem for Comparison (F5)")
        '
        'DefRedGem
        '
        Me.DefRedGem.FormattingEnabled = True
        Me.DefRedGem.Items.AddRange(New Object() {"None"})
        Me.DefRedGem.Location = New System.Drawing.Point(223, 198)
        Me.DefRedGem.Name = "DefRedGem"
        Me.DefRedGem.Size = New System.Drawing.Size(156, 21)
        Me.DefRedGem.Sorted = True
        Me.DefRedGem.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.DefRedGem, "Default gem for Comparison (F5)")
        '
        'DefYellowGem
        '
        Me.DefYellowGem.FormattingEnabled = True
        Me.DefYellowGem.Items.AddRange(New Object() {"None"})
        Me.DefYellowGem.Location = New System.Drawing.Point(663, 171)
        Me.DefYellowGem.Name = "DefYellowGem"
        Me.DefYellowGem.Size = New System.Drawing.Size(156, 21)
        Me.DefYellowGem.Sorted = True
        Me.DefYellowGem.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.DefYellowGem, "Default gem for Comparison (F5)")
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(501, 202)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 13)
        Me.Label17.TabIndex = 81
        Me.Label17.Text = "Default Meta Gem:"
        '
        'DefMetaGem
        '
        Me.DefMetaGem.FormattingEnabled = True
        Me.DefMetaGem.Location = New System.Drawing.Point(663, 198)
        Me.DefMetaGem.Name = "DefMetaGem"
        Me.DefMetaGem.Size = New System.Drawing.Size(156, 21)
        Me.DefMetaGem.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.DefMetaGem, "Default gem for Comparison (F5)")
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(494, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 13)
        Me.Label16.TabIndex = 83
        Me.Label16.Text = "Precast Latency (ms):"
        '
        'Latency
        '
        Me.Latency.Location = New System.Drawing.Point(663, 30)
        Me.Latency.Name = "Latency"
        Me.Latency.Size = New System.Drawing.Size(100, 21)
        Me.Latency.TabIndex = 84
        Me.Latency.Text = "0"
        '
        'Label78
        '
        Me.Label78.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(483, 61)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(134, 13)
        Me.Label78.TabIndex = 85
        Me.Label78.Text = "Instant cast Latency (ms):"
        '
        'instaLatency
        '
        Me.instaLatency.Location = New System.Drawing.Point(663, 57)
        Me.instaLatency.Name = "instaLatency"
        Me.instaLatency.Size = New System.Drawing.Size(100, 21)
        Me.instaLatency.TabIndex = 86
        Me.instaLatency.Text = "0"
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
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 172)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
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
        Me.AddSpellDmg.TabIndex = 62
        Me.AddSpellDmg.Text = "0"
        '
        'AddCritRate
        '
        Me.AddCritRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddCritRate.Location = New System.Drawing.Point(223, 30)
        Me.AddCritRate.Name = "AddCritRate"
        Me.AddCritRate.Size = New System.Drawing.Size(100, 21)
        Me.AddCritRate.TabIndex = 66
        Me.AddCritRate.Text = "0"
        '
        'AddHasteRate
        '
        Me.AddHasteRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddHasteRate.Location = New System.Drawing.Point(223, 57)
        Me.AddHasteRate.Name = "AddHasteRate"
        Me.AddHasteRate.Size = New System.Drawing.Size(100, 21)
        Me.AddHasteRate.TabIndex = 70
        Me.AddHasteRate.Text = "0"
        '
        'AddHitRate
        '
        Me.AddHitRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddHitRate.Location = New System.Drawing.Point(663, 3)
        Me.AddHitRate.Name = "AddHitRate"
        Me.AddHitRate.Size = New System.Drawing.Size(100, 21)
        Me.AddHitRate.TabIndex = 68
        Me.AddHitRate.Text = "0"
        '
        'AddCritPerc
        '
        Me.AddCritPerc.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddCritPerc.Location = New System.Drawing.Point(663, 30)
        Me.AddCritPerc.Name = "AddCritPerc"
        Me.AddCritPerc.Size = New System.Drawing.Size(100, 21)
        Me.AddCritPerc.TabIndex = 64
        Me.AddCritPerc.Text = "0"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.FlameTongueWeapon, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TotemofWrath, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.CurseofElements, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.WintersChill, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.ImpMoonkinAura, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Heroism, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.WrathofAir, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.EbonPlaguebringer, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.ImpFaerieFire, 2, 4)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 8
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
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
        Me.FlameTongueWeapon.TabIndex = 18
        Me.FlameTongueWeapon.Text = "- Flametongue Weapon"
        Me.FlameTongueWeapon.UseVisualStyleBackColor = True
        '
        'TotemofWrath
        '
        Me.TotemofWrath.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TotemofWrath.AutoSize = True
        Me.TotemofWrath.Location = New System.Drawing.Point(91, 26)
        Me.TotemofWrath.Name = "TotemofWrath"
        Me.TotemofWrath.Size = New System.Drawing.Size(109, 17)
        Me.TotemofWrath.TabIndex = 19
        Me.TotemofWrath.Tag = ""
        Me.TotemofWrath.Text = "- Totem of Wrath"
        Me.ToolTip1.SetToolTip(Me.TotemofWrath, "Increased SP and 3% increased crit")
        Me.TotemofWrath.UseVisualStyleBackColor = True
        '
        'CurseofElements
        '
        Me.CurseofElements.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CurseofElements.AutoSize = True
        Me.CurseofElements.Location = New System.Drawing.Point(91, 49)
        Me.CurseofElements.Name = "CurseofElements"
        Me.CurseofElements.Size = New System.Drawing.Size(120, 17)
        Me.CurseofElements.TabIndex = 20
        Me.CurseofElements.Text = "- Curse of Elements"
        Me.ToolTip1.SetToolTip(Me.CurseofElements, "10% increased spell damage")
        Me.CurseofElements.UseVisualStyleBackColor = True
        '
        'WintersChill
        '
        Me.WintersChill.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.WintersChill.AutoSize = True
        Me.WintersChill.Location = New System.Drawing.Point(91, 72)
        Me.WintersChill.Name = "WintersChill"
        Me.WintersChill.Size = New System.Drawing.Size(94, 17)
        Me.WintersChill.TabIndex = 21
        Me.WintersChill.Text = "- Winter's Chill"
        Me.ToolTip1.SetToolTip(Me.WintersChill, "10% increased crit")
        Me.WintersChill.UseVisualStyleBackColor = True
        '
        'ImpMoonkinAura
        '
        Me.ImpMoonkinAura.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ImpMoonkinAura.AutoSize = True
        Me.ImpMoonkinAura.Location = New System.Drawing.Point(91, 95)
        Me.ImpMoonkinAura.Name = "ImpMoonkinAura"
        Me.ImpMoonkinAura.Size = New System.Drawing.Size(147, 17)
        Me.ImpMoonkinAura.TabIndex = 22
        Me.ImpMoonkinAura.Text = "- Improved Moonkin Aura"
        Me.ToolTip1.SetToolTip(Me.ImpMoonkinAura, "3% increased haste")
        Me.ImpMoonkinAura.UseVisualStyleBackColor = True
        '
        'Heroism
        '
        Me.Heroism.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Heroism.AutoSize = True
        Me.Heroism.Location = New System.Drawing.Point(487, 3)
        Me.Heroism.Name = "Heroism"
        Me.Heroism.Size = New System.Drawing.Size(71, 17)
        Me.Heroism.TabIndex = 83
        Me.Heroism.Text = "- Heroism"
        Me.Heroism.UseVisualStyleBackColor = True
        '
        'WrathofAir
        '
        Me.WrathofAir.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.WrathofAir.AutoSize = True
        Me.WrathofAir.Location = New System.Drawing.Point(487, 26)
        Me.WrathofAir.Name = "WrathofAir"
        Me.WrathofAir.Size = New System.Drawing.Size(92, 17)
        Me.WrathofAir.TabIndex = 23
        Me.WrathofAir.Text = "- Wrath of Air"
        Me.ToolTip1.SetToolTip(Me.WrathofAir, "5% increased haste")
        Me.WrathofAir.UseVisualStyleBackColor = True
        '
        'EbonPlaguebringer
        '
        Me.EbonPlaguebringer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.EbonPlaguebringer.AutoSize = True
        Me.EbonPlaguebringer.Location = New System.Drawing.Point(487, 49)
        Me.EbonPlaguebringer.Name = "EbonPlaguebringer"
        Me.EbonPlaguebringer.Size = New System.Drawing.Size(126, 17)
        Me.EbonPlaguebringer.TabIndex = 24
        Me.EbonPlaguebringer.Text = "- Ebon Plaguebringer"
        Me.ToolTip1.SetToolTip(Me.EbonPlaguebringer, "13% increased spell damage")
        Me.EbonPlaguebringer.UseVisualStyleBackColor = True
        '
        'ImpFaerieFire
        '
        Me.ImpFaerieFire.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ImpFaerieFire.AutoSize = True
        Me.ImpFaerieFire.Location = New System.Drawing.Point(487, 72)
        Me.ImpFaerieFire.Name = "ImpFaerieFire"
        Me.ImpFaerieFire.Size = New System.Drawing.Size(133, 17)
        Me.ImpFaerieFire.TabIndex = 25
        Me.ImpFaerieFire.Text = "- Improved Faerie Fire"
        Me.ToolTip1.SetToolTip(Me.ImpFaerieFire, "3% increased hit")
        Me.ImpFaerieFire.UseVisualStyleBackColor = True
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
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(882, 476)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 42)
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
        Me.Label6.Location = New System.Drawing.Point(12, 69)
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
        Me.EffectiveCritRate.TabIndex = 11
        Me.EffectiveCritRate.TabStop = False
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(776, 91)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(110, 23)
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
        Me.EffectiveHitRate.TabIndex = 13
        Me.EffectiveHitRate.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Effective Hit Rate:"
        '
        'SS
        '
        Me.SS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SSLabel, Me.ToolStripProgressBar1})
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
        Me.SSLabel.Size = New System.Drawing.Size(779, 17)
        Me.SSLabel.Spring = True
        Me.SSLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'ImportButton
        '
        Me.ImportButton.Location = New System.Drawing.Point(809, 37)
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.Size = New System.Drawing.Size(75, 23)
        Me.ImportButton.TabIndex = 2
        Me.ImportButton.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.ImportButton, "Import character data from the Armory")
        Me.ImportButton.UseVisualStyleBackColor = True
        '
        'RealmSelect
        '
        Me.RealmSelect.Location = New System.Drawing.Point(704, 66)
        Me.RealmSelect.Name = "RealmSelect"
        Me.RealmSelect.Size = New System.Drawing.Size(100, 21)
        Me.RealmSelect.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(658, 69)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 13)
        Me.Label48.TabIndex = 18
        Me.Label48.Text = "Realm:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(657, 42)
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
        Me.LoadSavedDataToolStripMenuItem.Text = "Load Saved Data"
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
        Me.ZoneSelect.Location = New System.Drawing.Point(810, 66)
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
        Me.DiffDPSText.TabIndex = 22
        Me.DiffDPSText.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DiffDPSText, "Difference of DPS from previous run")
        '
        'DiffCritText
        '
        Me.DiffCritText.Location = New System.Drawing.Point(245, 66)
        Me.DiffCritText.Name = "DiffCritText"
        Me.DiffCritText.ReadOnly = True
        Me.DiffCritText.Size = New System.Drawing.Size(60, 21)
        Me.DiffCritText.TabIndex = 23
        Me.DiffCritText.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DiffCritText, "Difference of Crit from previous run")
        '
        'DiffHitText
        '
        Me.DiffHitText.Location = New System.Drawing.Point(245, 93)
        Me.DiffHitText.Name = "DiffHitText"
        Me.DiffHitText.ReadOnly = True
        Me.DiffHitText.Size = New System.Drawing.Size(60, 21)
        Me.DiffHitText.TabIndex = 24
        Me.DiffHitText.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DiffHitText, "Difference of Hit from previous run")
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(354, 42)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(46, 13)
        Me.Label67.TabIndex = 25
        Me.Label67.Text = "+10 SP:"
        '
        'TenSPBox
        '
        Me.TenSPBox.Location = New System.Drawing.Point(422, 39)
        Me.TenSPBox.Name = "TenSPBox"
        Me.TenSPBox.ReadOnly = True
        Me.TenSPBox.Size = New System.Drawing.Size(57, 21)
        Me.TenSPBox.TabIndex = 26
        Me.TenSPBox.TabStop = False
        '
        'TenHitBox
        '
        Me.TenHitBox.Location = New System.Drawing.Point(538, 39)
        Me.TenHitBox.Name = "TenHitBox"
        Me.TenHitBox.ReadOnly = True
        Me.TenHitBox.Size = New System.Drawing.Size(57, 21)
        Me.TenHitBox.TabIndex = 27
        Me.TenHitBox.TabStop = False
        '
        'TenHasteBox
        '
        Me.TenHasteBox.Location = New System.Drawing.Point(422, 66)
        Me.TenHasteBox.Name = "TenHasteBox"
        Me.TenHasteBox.ReadOnly = True
        Me.TenHasteBox.Size = New System.Drawing.Size(57, 21)
        Me.TenHasteBox.TabIndex = 28
        Me.TenHasteBox.TabStop = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(485, 42)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(47, 13)
        Me.Label68.TabIndex = 29
        Me.Label68.Text = "+10 Hit:"
        '
        'TenCritBox
        '
        Me.TenCritBox.Location = New System.Drawing.Point(538, 66)
        Me.TenCritBox.Name = "TenCritBox"
        Me.TenCritBox.ReadOnly = True
        Me.TenCritBox.Size = New System.Drawing.Size(57, 21)
        Me.TenCritBox.TabIndex = 30
        Me.TenCritBox.TabStop = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(354, 69)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(62, 13)
        Me.Label69.TabIndex = 31
        Me.Label69.Text = "+10 Haste:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(485, 69)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(51, 13)
        Me.Label70.TabIndex = 32
        Me.Label70.Text = "+10 Crit:"
        '
        'TenBoxUpdate
        '
        Me.TenBoxUpdate.Enabled = False
        Me.TenBoxUpdate.Location = New System.Drawing.Point(422, 91)
        Me.TenBoxUpdate.Name = "TenBoxUpdate"
        Me.TenBoxUpdate.Size = New System.Drawing.Size(57, 23)
        Me.TenBoxUpdate.TabIndex = 33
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
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 686)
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
        Me.Text = "Elemental"
        Me.TabControl1.ResumeLayout(False)
        Me.Character.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Talents.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Combat.ResumeLayout(False)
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
