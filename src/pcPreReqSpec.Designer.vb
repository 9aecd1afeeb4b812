Partial Class pcPreReqSpec
    Friend WithEvents txt_Requirement As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Prerequisite As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Special As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_Prerequisite = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Requirement = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_Special = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Prerequisite:"
        '
        'txt_Prerequisite
        '
        Me.txt_Prerequisite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Prerequisite.Location = New System.Drawing.Point(8, 24)
        Me.txt_Prerequisite.Name = "txt_Prerequisite"
        Me.txt_Prerequisite.Size = New System.Drawing.Size(397, 21)
        Me.txt_Prerequisite.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Requirement:"
        '
        'txt_Requirement
        '
        Me.txt_Requirement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Requirement.Location = New System.Drawing.Point(8, 64)
        Me.txt_Requirement.Name = "txt_Requirement"
        Me.txt_Requirement.Size = New System.Drawing.Size(397, 21)
        Me.txt_Requirement.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Special:"
        '
        'txt_Special
        '
        Me.txt_Special.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Special.Location = New System.Drawing.Point(8, 104)
        Me.txt_Special.Name = "txt_Special"
        Me.txt_Special.Size = New System.Drawing.Size(397, 21)
        Me.txt_Special.TabIndex = 7
        '
        'pcPreReqSpec
        '
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_Special)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_Requirement)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Prerequisite)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "pcPreReqSpec"
        Me.Size = New System.Drawing.Size(415, 136)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
