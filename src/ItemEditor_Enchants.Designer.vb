<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemEditor_Enchants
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
        Me.EnchantComboBox = New System.Windows.Forms.ComboBox
        Me.EnchEditDeleteButton = New System.Windows.Forms.Button
        Me.EnchEditSaveButton = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.StamTextBox = New System.Windows.Forms.TextBox
        Me.IntTextBox = New System.Windows.Forms.TextBox
        Me.HasteTextBox = New System.Windows.Forms.TextBox
        Me.HitTextBox = New System.Windows.Forms.TextBox
        Me.CritTextBox = New System.Windows.Forms.TextBox
        Me.SpDmgTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.IDTextBox = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.SlotTextBox = New System.Windows.Forms.TextBox
        Me.EnchEditCloseButton = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enchant:"
        '
        'EnchantComboBox
        '
        Me.EnchantComboBox.FormattingEnabled = True
        Me.EnchantComboBox.Location = New System.Drawing.Point(96, 12)
        Me.EnchantComboBox.Name = "EnchantComboBox"
        Me.EnchantComboBox.Size = New System.Drawing.Size(335, 21)
        Me.EnchantComboBox.TabIndex = 0
        '
        'EnchEditDeleteButton
        '
        Me.EnchEditDeleteButton.Location = New System.Drawing.Point(318, 194)
        Me.EnchEditDeleteButton.Name = "EnchEditDeleteButton"
        Me.EnchEditDeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.EnchEditDeleteButton.TabIndex = 9
        Me.EnchEditDeleteButton.Text = "Delete"
        Me.EnchEditDeleteButton.UseVisualStyleBackColor = True
        '
        'EnchEditSaveButton
        '
        Me.EnchEditSaveButton.Location = New System.Drawing.Point(237, 194)
        Me.EnchEditSaveButton.Name = "EnchEditSaveButton"
        Me.EnchEditSaveButton.Size = New System.Drawing.Size(75, 23)
        Me.EnchEditSaveButton.TabIndex = 8
        Me.EnchEditSaveButton.Text = "Save"
        Me.EnchEditSaveButton.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.StamTextBox, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.IntTextBox, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.HasteTextBox, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.HitTextBox, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.CritTextBox, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.SpDmgTextBox, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.IDTextBox, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.NameTextBox, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SlotTextBox, 3, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 50)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(473, 138)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'StamTextBox
        '
        Me.StamTextBox.Location = New System.Drawing.Point(357, 111)
        Me.StamTextBox.Name = "StamTextBox"
        Me.StamTextBox.Size = New System.Drawing.Size(113, 21)
        Me.StamTextBox.TabIndex = 7
        '
        'IntTextBox
        '
        Me.IntTextBox.Location = New System.Drawing.Point(121, 111)
        Me.IntTextBox.Name = "IntTextBox"
        Me.IntTextBox.Size = New System.Drawing.Size(112, 21)
        Me.IntTextBox.TabIndex = 4
        '
        'HasteTextBox
        '
        Me.HasteTextBox.Location = New System.Drawing.Point(357, 84)
        Me.HasteTextBox.Name = "HasteTextBox"
        Me.HasteTextBox.Size = New System.Drawing.Size(113, 21)
        Me.HasteTextBox.TabIndex = 6
        '
        'HitTextBox
        '
        Me.HitTextBox.Location = New System.Drawing.Point(121, 84)
        Me.HitTextBox.Name = "HitTextBox"
        Me.HitTextBox.Size = New System.Drawing.Size(112, 21)
        Me.HitTextBox.TabIndex = 3
        '
        'CritTextBox
        '
        Me.CritTextBox.Location = New System.Drawing.Point(357, 57)
        Me.CritTextBox.Name = "CritTextBox"
        Me.CritTextBox.Size = New System.Drawing.Size(113, 21)
        Me.CritTextBox.TabIndex = 5
        '
        'SpDmgTextBox
        '
        Me.SpDmgTextBox.Location = New System.Drawing.Point(121, 57)
        Me.SpDmgTextBox.Name = "SpDmgTextBox"
        Me.SpDmgTextBox.Size = New System.Drawing.Size(112, 21)
        Me.SpDmgTextBox.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Spell Dmg:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(47, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Hit:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Int:"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(280, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Slot:"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(281, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Crit:"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(275, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Haste:"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(277, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Stam:"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ID:"
        '
        'IDTextBox
        '
        Me.IDTextBox.Location = New System.Drawing.Point(121, 3)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.ReadOnly = True
        Me.IDTextBox.Size = New System.Drawing.Size(112, 21)
        Me.IDTextBox.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(40, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Name:"
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(121, 30)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(112, 21)
        Me.NameTextBox.TabIndex = 1
        '
        'SlotTextBox
        '
        Me.SlotTextBox.Location = New System.Drawing.Point(357, 30)
        Me.SlotTextBox.Name = "SlotTextBox"
        Me.SlotTextBox.ReadOnly = True
        Me.SlotTextBox.Size = New System.Drawing.Size(113, 21)
        Me.SlotTextBox.TabIndex = 4
        Me.SlotTextBox.TabStop = False
        '
        'EnchEditCloseButton
        '
        Me.EnchEditCloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.EnchEditCloseButton.Location = New System.Drawing.Point(399, 194)
        Me.EnchEditCloseButton.Name = "EnchEditCloseButton"
        Me.EnchEditCloseButton.Size = New System.Drawing.Size(75, 23)
        Me.EnchEditCloseButton.TabIndex = 10
        Me.EnchEditCloseButton.Text = "Close"
        Me.EnchEditCloseButton.UseVisualStyleBackColor = True
        '
        'ItemEditor_Enchants
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.EnchEditCloseButton
        Me.ClientSize = New System.Drawing.Size(486, 229)
        Me.ControlBox = False
        Me.Controls.Add(Me.EnchEditCloseButton)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.EnchEditSaveButton)
        Me.Controls.Add(Me.EnchEditDeleteButton)
        Me.Controls.Add(Me.EnchantComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(502, 265)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(502, 265)
        Me.Name = "ItemEditor_Enchants"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enchant Editor"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EnchantComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents EnchEditDeleteButton As System.Windows.Forms.Button
    Friend WithEvents EnchEditSaveButton As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents StamTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IntTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HasteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CritTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SpDmgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SlotTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnchEditCloseButton As System.Windows.Forms.Button
End Class
