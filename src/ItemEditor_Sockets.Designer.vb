<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemEditor_Sockets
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
        Me.SocketCombo = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TypeCombo = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.AmountCombo = New System.Windows.Forms.TextBox
        Me.SocketDelete = New System.Windows.Forms.Button
        Me.SocketSave = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.FirstSeenTextBox = New System.Windows.Forms.TextBox
        Me.IDTextBox = New System.Windows.Forms.TextBox
        Me.SocketClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'SocketCombo
        '
        Me.SocketCombo.FormattingEnabled = True
        Me.SocketCombo.Location = New System.Drawing.Point(96, 10)
        Me.SocketCombo.Name = "SocketCombo"
        Me.SocketCombo.Size = New System.Drawing.Size(255, 21)
        Me.SocketCombo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Socket Bonus:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Type:"
        '
        'TypeCombo
        '
        Me.TypeCombo.FormattingEnabled = True
        Me.TypeCombo.Items.AddRange(New Object() {"Crit", "Haste", "Hit", "Int", "MP5", "Other", "SP", "Stam"})
        Me.TypeCombo.Location = New System.Drawing.Point(53, 44)
        Me.TypeCombo.Name = "TypeCombo"
        Me.TypeCombo.Size = New System.Drawing.Size(101, 21)
        Me.TypeCombo.Sorted = True
        Me.TypeCombo.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(199, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Amount:"
        '
        'AmountCombo
        '
        Me.AmountCombo.Location = New System.Drawing.Point(251, 44)
        Me.AmountCombo.Name = "AmountCombo"
        Me.AmountCombo.Size = New System.Drawing.Size(100, 21)
        Me.AmountCombo.TabIndex = 2
        '
        'SocketDelete
        '
        Me.SocketDelete.Location = New System.Drawing.Point(195, 116)
        Me.SocketDelete.Name = "SocketDelete"
        Me.SocketDelete.Size = New System.Drawing.Size(75, 23)
        Me.SocketDelete.TabIndex = 4
        Me.SocketDelete.Text = "Delete"
        Me.SocketDelete.UseVisualStyleBackColor = True
        '
        'SocketSave
        '
        Me.SocketSave.Location = New System.Drawing.Point(111, 116)
        Me.SocketSave.Name = "SocketSave"
        Me.SocketSave.Size = New System.Drawing.Size(75, 23)
        Me.SocketSave.TabIndex = 3
        Me.SocketSave.Text = "Save"
        Me.SocketSave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "First seen on item:"
        '
        'FirstSeenTextBox
        '
        Me.FirstSeenTextBox.Location = New System.Drawing.Point(111, 80)
        Me.FirstSeenTextBox.Name = "FirstSeenTextBox"
        Me.FirstSeenTextBox.Size = New System.Drawing.Size(240, 21)
        Me.FirstSeenTextBox.TabIndex = 9
        Me.FirstSeenTextBox.TabStop = False
        '
        'IDTextBox
        '
        Me.IDTextBox.Location = New System.Drawing.Point(12, 118)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.Size = New System.Drawing.Size(16, 21)
        Me.IDTextBox.TabIndex = 10
        Me.IDTextBox.TabStop = False
        Me.IDTextBox.Visible = False
        '
        'SocketClose
        '
        Me.SocketClose.Location = New System.Drawing.Point(276, 116)
        Me.SocketClose.Name = "SocketClose"
        Me.SocketClose.Size = New System.Drawing.Size(75, 23)
        Me.SocketClose.TabIndex = 11
        Me.SocketClose.Text = "Close"
        Me.SocketClose.UseVisualStyleBackColor = True
        '
        'ItemEditor_Sockets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SocketClose
        Me.ClientSize = New System.Drawing.Size(366, 156)
        Me.ControlBox = False
        Me.Controls.Add(Me.SocketClose)
        Me.Controls.Add(Me.IDTextBox)
        Me.Controls.Add(Me.FirstSeenTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SocketSave)
        Me.Controls.Add(Me.SocketDelete)
        Me.Controls.Add(Me.AmountCombo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TypeCombo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SocketCombo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(382, 192)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(382, 192)
        Me.Name = "ItemEditor_Sockets"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Socket Bonus Editor"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SocketCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AmountCombo As System.Windows.Forms.TextBox
    Friend WithEvents SocketDelete As System.Windows.Forms.Button
    Friend WithEvents SocketSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FirstSeenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SocketClose As System.Windows.Forms.Button
End Class
