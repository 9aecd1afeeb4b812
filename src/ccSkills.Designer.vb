Partial Class ccSkills
    Inherits ClassControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clb_Skills As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nup_TrainedSkills As System.Windows.Forms.NumericUpDown

    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.clb_Skills = New System.Windows.Forms.CheckedListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.nup_TrainedSkills = New System.Windows.Forms.NumericUpDown
        CType(Me.nup_TrainedSkills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Class skills:"
        '
        'clb_Skills
        '
        Me.clb_Skills.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clb_Skills.CheckOnClick = True
        Me.clb_Skills.FormattingEnabled = True
        Me.clb_Skills.Location = New System.Drawing.Point(8, 24)
        Me.clb_Skills.MultiColumn = True
        Me.clb_Skills.Name = "clb_Skills"
        Me.clb_Skills.Size = New System.Drawing.Size(424, 100)
        Me.clb_Skills.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Trained skills at 1st level:"
        '
        'nup_TrainedSkills
        '
        Me.nup_TrainedSkills.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nup_TrainedSkills.Location = New System.Drawing.Point(8, 144)
        Me.nup_TrainedSkills.Name = "nup_TrainedSkills"
        Me.nup_TrainedSkills.ReadOnly = True
        Me.nup_TrainedSkills.Size = New System.Drawing.Size(424, 21)
        Me.nup_TrainedSkills.TabIndex = 3
        '
        'ccSkills
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clb_Skills)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nup_TrainedSkills)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccSkills"
        Me.Size = New System.Drawing.Size(440, 176)
        CType(Me.nup_TrainedSkills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
