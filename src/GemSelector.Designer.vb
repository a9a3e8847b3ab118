<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class GemSelector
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
        Me.Gem1Combo = New System.Windows.Forms.ComboBox
        Me.Gem2Combo = New System.Windows.Forms.ComboBox
        Me.Gem3Combo = New System.Windows.Forms.ComboBox
        Me.GemSaveButton = New System.Windows.Forms.Button
        Me.GemCloseButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Gem1Combo
        '
        Me.Gem1Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Gem1Combo.Location = New System.Drawing.Point(13, 13)
        Me.Gem1Combo.Name = "Gem1Combo"
        Me.Gem1Combo.Size = New System.Drawing.Size(250, 21)
        Me.Gem1Combo.TabIndex = 0
        '
        'Gem2Combo
        '
        Me.Gem2Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Gem2Combo.Location = New System.Drawing.Point(13, 40)
        Me.Gem2Combo.Name = "Gem2Combo"
        Me.Gem2Combo.Size = New System.Drawing.Size(250, 21)
        Me.Gem2Combo.TabIndex = 1
        '
        'Gem3Combo
        '
        Me.Gem3Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Gem3Combo.Location = New System.Drawing.Point(13, 67)
        Me.Gem3Combo.Name = "Gem3Combo"
        Me.Gem3Combo.Size = New System.Drawing.Size(250, 21)
        Me.Gem3Combo.TabIndex = 2
        '
        'GemSaveButton
        '
        Me.GemSaveButton.Location = New System.Drawing.Point(107, 100)
        Me.GemSaveButton.Name = "GemSaveButton"
        Me.GemSaveButton.Size = New System.Drawing.Size(75, 23)
        Me.GemSaveButton.TabIndex = 3
        Me.GemSaveButton.Text = "Save"
        Me.GemSaveButton.UseVisualStyleBackColor = True
        '
        'GemCloseButton
        '
        Me.GemCloseButton.Location = New System.Drawing.Point(188, 100)
        Me.GemCloseButton.Name = "GemCloseButton"
        Me.GemCloseButton.Size = New System.Drawing.Size(75, 23)
        Me.GemCloseButton.TabIndex = 4
        Me.GemCloseButton.Text = "Close"
        Me.GemCloseButton.UseVisualStyleBackColor = True
        '
        'GemSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(276, 135)
        Me.Controls.Add(Me.GemCloseButton)
        Me.Controls.Add(Me.GemSaveButton)
        Me.Controls.Add(Me.Gem3Combo)
        Me.Controls.Add(Me.Gem2Combo)
        Me.Controls.Add(Me.Gem1Combo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GemSelector"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gems"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Gem1Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gem2Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Gem3Combo As System.Windows.Forms.ComboBox
    Friend WithEvents GemSaveButton As System.Windows.Forms.Button
    Friend WithEvents GemCloseButton As System.Windows.Forms.Button
End Class
