<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EnchantSelector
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
        Me.EnchantCombo = New System.Windows.Forms.ComboBox
        Me.EnchSaveButton = New System.Windows.Forms.Button
        Me.EnchCloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'EnchantCombo
        '
        Me.EnchantCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EnchantCombo.Location = New System.Drawing.Point(13, 13)
        Me.EnchantCombo.Name = "EnchantCombo"
        Me.EnchantCombo.Size = New System.Drawing.Size(250, 21)
        Me.EnchantCombo.TabIndex = 0
        '
        'EnchSaveButton
        '
        Me.EnchSaveButton.Location = New System.Drawing.Point(107, 46)
        Me.EnchSaveButton.Name = "EnchSaveButton"
        Me.EnchSaveButton.Size = New System.Drawing.Size(75, 23)
        Me.EnchSaveButton.TabIndex = 1
        Me.EnchSaveButton.Text = "Save"
        Me.EnchSaveButton.UseVisualStyleBackColor = True
        '
        'EnchCloseButton
        '
        Me.EnchCloseButton.Location = New System.Drawing.Point(188, 46)
        Me.EnchCloseButton.Name = "EnchCloseButton"
        Me.EnchCloseButton.Size = New System.Drawing.Size(75, 23)
        Me.EnchCloseButton.TabIndex = 2
        Me.EnchCloseButton.Text = "Close"
        Me.EnchCloseButton.UseVisualStyleBackColor = True
        '
        'EnchantSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(276, 81)
        Me.Controls.Add(Me.EnchCloseButton)
        Me.Controls.Add(Me.EnchSaveButton)
        Me.Controls.Add(Me.EnchantCombo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EnchantSelector"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enchant"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EnchantCombo As System.Windows.Forms.ComboBox
    Friend WithEvents EnchSaveButton As System.Windows.Forms.Button
    Friend WithEvents EnchCloseButton As System.Windows.Forms.Button
End Class
