<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemEditor_Gear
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
        Me.ItemComboBox = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.HasteTextBox = New System.Windows.Forms.TextBox
        Me.CritTextBox = New System.Windows.Forms.TextBox
        Me.HitTextBox = New System.Windows.Forms.TextBox
        Me.SpDmgTextBox = New System.Windows.Forms.TextBox
        Me.StamTextBox = New System.Windows.Forms.TextBox
        Me.IntTextBox = New System.Windows.Forms.TextBox
        Me.ArmorTextBox = New System.Windows.Forms.TextBox
        Me.IDTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.SlotCombo = New System.Windows.Forms.ComboBox
        Me.Gem1Combo = New System.Windows.Forms.ComboBox
        Me.Gem3Combo = New System.Windows.Forms.ComboBox
        Me.Gem2Combo = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.BonusCombo = New System.Windows.Forms.ComboBox
        Me.GearEditSaveButton = New System.Windows.Forms.Button
        Me.GearEditDeleteButton = New System.Windows.Forms.Button
        Me.GearEditCloseButton = New System.Windows.Forms.Button
        Me.SlotSelectComboBox = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(171, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Item:"
        '
        'ItemComboBox
        '
        Me.ItemComboBox.FormattingEnabled = True
        Me.ItemComboBox.Location = New System.Drawing.Point(215, 13)
        Me.ItemComboBox.Name = "ItemComboBox"
        Me.ItemComboBox.Size = New System.Drawing.Size(262, 21)
        Me.ItemComboBox.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.HasteTextBox, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CritTextBox, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.HitTextBox, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SpDmgTextBox, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.StamTextBox, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.IntTextBox, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ArmorTextBox, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.IDTextBox, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.SlotCombo, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Gem1Combo, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Gem3Combo, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Gem2Combo, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.BonusCombo, 3, 7)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 62)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(488, 234)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'HasteTextBox
        '
        Me.HasteTextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.HasteTextBox.Location = New System.Drawing.Point(369, 120)
        Me.HasteTextBox.Name = "HasteTextBox"
        Me.HasteTextBox.Size = New System.Drawing.Size(110, 21)
        Me.HasteTextBox.TabIndex = 8
        '
        'CritTextBox
        '
        Me.CritTextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CritTextBox.Location = New System.Drawing.Point(125, 120)
        Me.CritTextBox.Name = "CritTextBox"
        Me.CritTextBox.Size = New System.Drawing.Size(110, 21)
        Me.CritTextBox.TabIndex = 4
        '
        'HitTextBox
        '
        Me.HitTextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.HitTextBox.Location = New System.Drawing.Point(369, 91)
        Me.HitTextBox.Name = "HitTextBox"
        Me.HitTextBox.Size = New System.Drawing.Size(110, 21)
        Me.HitTextBox.TabIndex = 7
        '
        'SpDmgTextBox
        '
        Me.SpDmgTextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SpDmgTextBox.Location = New System.Drawing.Point(125, 91)
        Me.SpDmgTextBox.Name = "SpDmgTextBox"
        Me.SpDmgTextBox.Size = New System.Drawing.Size(110, 21)
        Me.SpDmgTextBox.TabIndex = 3
        '
        'StamTextBox
        '
        Me.StamTextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.StamTextBox.Location = New System.Drawing.Point(369, 62)
        Me.StamTextBox.Name = "StamTextBox"
        Me.StamTextBox.Size = New System.Drawing.Size(110, 21)
        Me.StamTextBox.TabIndex = 6
        '
        'IntTextBox
        '
        Me.IntTextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.IntTextBox.Location = New System.Drawing.Point(125, 62)
        Me.IntTextBox.Name = "IntTextBox"
        Me.IntTextBox.Size = New System.Drawing.Size(110, 21)
        Me.IntTextBox.TabIndex = 2
        '
        'ArmorTextBox
        '
        Me.ArmorTextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ArmorTextBox.Location = New System.Drawing.Point(369, 33)
        Me.ArmorTextBox.Name = "ArmorTextBox"
        Me.ArmorTextBox.Size = New System.Drawing.Size(110, 21)
        Me.ArmorTextBox.TabIndex = 5
        '
        'IDTextBox
        '
        Me.IDTextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.IDTextBox.Location = New System.Drawing.Point(125, 4)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.ReadOnly = True
        Me.IDTextBox.Size = New System.Drawing.Size(110, 21)
        Me.IDTextBox.TabIndex = 4
        Me.IDTextBox.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(50, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "ID:"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Slot:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Int:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Spell Dmg:"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(47, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Crit:"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(285, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Armor:"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(287, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Stam:"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(293, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Hit:"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(285, 124)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Haste:"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(45, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Gem:"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(45, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Gem:"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(289, 182)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Gem:"
        '
        'SlotCombo
        '
        Me.SlotCombo.FormattingEnabled = True
        Me.SlotCombo.Items.AddRange(New Object() {"Back", "Chest", "Feet", "Finger", "Hands", "Head", "Legs", "MainHand", "Neck", "OffHand", "Relic", "Shoulders", "Trinket", "Shield", "Waist", "Wrist"})
        Me.SlotCombo.Location = New System.Drawing.Point(125, 32)
        Me.SlotCombo.Name = "SlotCombo"
        Me.SlotCombo.Size = New System.Drawing.Size(110, 21)
        Me.SlotCombo.TabIndex = 1
        '
        'Gem1Combo
        '
        Me.Gem1Combo.FormattingEnabled = True
        Me.Gem1Combo.Items.AddRange(New Object() {"Blue", "Meta", "Red", "Yellow"})
        Me.Gem1Combo.Location = New System.Drawing.Point(125, 177)
        Me.Gem1Combo.Name = "Gem1Combo"
        Me.Gem1Combo.Size = New System.Drawing.Size(110, 21)
        Me.Gem1Combo.TabIndex = 9
        '
        'Gem3Combo
        '
        Me.Gem3Combo.FormattingEnabled = True
        Me.Gem3Combo.Items.AddRange(New Object() {"Blue", "Meta", "Red", "Yellow"})
        Me.Gem3Combo.Location = New System.Drawing.Point(125, 206)
        Me.Gem3Combo.Name = "Gem3Combo"
        Me.Gem3Combo.Size = New System.Drawing.Size(110, 21)
        Me.Gem3Combo.TabIndex = 10
        '
        'Gem2Combo
        '
        Me.Gem2Combo.FormattingEnabled = True
        Me.Gem2Combo.Items.AddRange(New Object() {"Blue", "Meta", "Red", "Yellow"})
        Me.Gem2Combo.Location = New System.Drawing.Point(369, 177)
        Me.Gem2Combo.Name = "Gem2Combo"
        Me.Gem2Combo.Size = New System.Drawing.Size(110, 21)
        Me.Gem2Combo.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(285, 212)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Bonus:"
        '
        'BonusCombo
        '
        Me.BonusCombo.FormattingEnabled = True
        Me.BonusCombo.Location = New System.Drawing.Point(369, 206)
        Me.BonusCombo.Name = "BonusCombo"
        Me.BonusCombo.Size = New System.Drawing.Size(110, 21)
        Me.BonusCombo.TabIndex = 12
        '
        'GearEditSaveButton
        '
        Me.GearEditSaveButton.Location = New System.Drawing.Point(240, 302)
        Me.GearEditSaveButton.Name = "GearEditSaveButton"
        Me.GearEditSaveButton.Size = New System.Drawing.Size(75, 23)
        Me.GearEditSaveButton.TabIndex = 13
        Me.GearEditSaveButton.Text = "Save"
        Me.GearEditSaveButton.UseVisualStyleBackColor = True
        '
        'GearEditDeleteButton
        '
        Me.GearEditDeleteButton.Location = New System.Drawing.Point(321, 302)
        Me.GearEditDeleteButton.Name = "GearEditDeleteButton"
        Me.GearEditDeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.GearEditDeleteButton.TabIndex = 14
        Me.GearEditDeleteButton.Text = "Delete"
        Me.GearEditDeleteButton.UseVisualStyleBackColor = True
        '
        'GearEditCloseButton
        '
        Me.GearEditCloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.GearEditCloseButton.Location = New System.Drawing.Point(402, 302)
        Me.GearEditCloseButton.Name = "GearEditCloseButton"
        Me.GearEditCloseButton.Size = New System.Drawing.Size(75, 23)
        Me.GearEditCloseButton.TabIndex = 15
        Me.GearEditCloseButton.Text = "Close"
        Me.GearEditCloseButton.UseVisualStyleBackColor = True
        '
        'SlotSelectComboBox
        '
        Me.SlotSelectComboBox.FormattingEnabled = True
        Me.SlotSelectComboBox.Items.AddRange(New Object() {"All", "Back", "Chest", "Feet", "Finger", "Hands", "Head", "Legs", "MainHand", "Neck", "OffHand", "Relic", "Shoulders", "Trinket", "Shield", "Waist", "Wrist"})
        Me.SlotSelectComboBox.Location = New System.Drawing.Point(47, 13)
        Me.SlotSelectComboBox.Name = "SlotSelectComboBox"
        Me.SlotSelectComboBox.Size = New System.Drawing.Size(97, 21)
        Me.SlotSelectComboBox.TabIndex = 16
        Me.SlotSelectComboBox.Text = "All"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Slot:"
        '
        'ItemEditor_Gear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.GearEditCloseButton
        Me.ClientSize = New System.Drawing.Size(489, 331)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.SlotSelectComboBox)
        Me.Controls.Add(Me.GearEditCloseButton)
        Me.Controls.Add(Me.GearEditDeleteButton)
        Me.Controls.Add(Me.GearEditSaveButton)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.ItemComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(505, 367)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(505, 367)
        Me.Name = "ItemEditor_Gear"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item Editor"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ItemComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GearEditSaveButton As System.Windows.Forms.Button
    Friend WithEvents HasteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CritTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SpDmgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StamTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IntTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ArmorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SlotCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Gem1Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gem3Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gem2Combo As System.Windows.Forms.ComboBox
    Friend WithEvents GearEditDeleteButton As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BonusCombo As System.Windows.Forms.ComboBox
    Friend WithEvents GearEditCloseButton As System.Windows.Forms.Button
    Friend WithEvents SlotSelectComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
