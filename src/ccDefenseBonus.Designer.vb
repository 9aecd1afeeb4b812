Partial Class ccDefenseBonus
    Inherits ClassControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nup_Fortitude As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nup_Reflex As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nup_Will As System.Windows.Forms.NumericUpDown

    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.nup_Fortitude = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nup_Reflex = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nup_Will = New System.Windows.Forms.NumericUpDown
        CType(Me.nup_Fortitude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_Reflex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_Will, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fortitude:"
        '
        'nup_Fortitude
        '
        Me.nup_Fortitude.Location = New System.Drawing.Point(8, 24)
        Me.nup_Fortitude.Name = "nup_Fortitude"
        Me.nup_Fortitude.ReadOnly = True
        Me.nup_Fortitude.Size = New System.Drawing.Size(136, 21)
        Me.nup_Fortitude.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(152, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Reflex:"
        '
        'nup_Reflex
        '
        Me.nup_Reflex.Location = New System.Drawing.Point(152, 24)
        Me.nup_Reflex.Name = "nup_Reflex"
        Me.nup_Reflex.ReadOnly = True
        Me.nup_Reflex.Size = New System.Drawing.Size(136, 21)
        Me.nup_Reflex.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(296, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Will:"
        '
        'nup_Will
        '
        Me.nup_Will.Location = New System.Drawing.Point(296, 24)
        Me.nup_Will.Name = "nup_Will"
        Me.nup_Will.ReadOnly = True
        Me.nup_Will.Size = New System.Drawing.Size(136, 21)
        Me.nup_Will.TabIndex = 5
        '
        'ccDefenseBonus
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nup_Fortitude)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nup_Reflex)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nup_Will)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccDefenseBonus"
        Me.Size = New System.Drawing.Size(440, 56)
        CType(Me.nup_Fortitude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_Reflex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_Will, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
