Partial Class ccArmourWeaponsImplements
    Inherits ClassControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clb_Armour As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents clb_Weapons As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents clb_Implements As System.Windows.Forms.CheckedListBox

    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.clb_Armour = New System.Windows.Forms.CheckedListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.clb_Weapons = New System.Windows.Forms.CheckedListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.clb_Implements = New System.Windows.Forms.CheckedListBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Armour:"
        '
        'clb_Armour
        '
        Me.clb_Armour.CheckOnClick = True
        Me.clb_Armour.FormattingEnabled = True
        Me.clb_Armour.Location = New System.Drawing.Point(8, 24)
        Me.clb_Armour.Name = "clb_Armour"
        Me.clb_Armour.Size = New System.Drawing.Size(136, 132)
        Me.clb_Armour.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(152, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Weapons:"
        '
        'clb_Weapons
        '
        Me.clb_Weapons.CheckOnClick = True
        Me.clb_Weapons.FormattingEnabled = True
        Me.clb_Weapons.Location = New System.Drawing.Point(152, 24)
        Me.clb_Weapons.Name = "clb_Weapons"
        Me.clb_Weapons.Size = New System.Drawing.Size(136, 132)
        Me.clb_Weapons.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(296, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Implements:"
        '
        'clb_Implements
        '
        Me.clb_Implements.CheckOnClick = True
        Me.clb_Implements.FormattingEnabled = True
        Me.clb_Implements.Location = New System.Drawing.Point(296, 24)
        Me.clb_Implements.Name = "clb_Implements"
        Me.clb_Implements.Size = New System.Drawing.Size(136, 132)
        Me.clb_Implements.TabIndex = 5
        '
        'ccArmourWeaponsImplements
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clb_Armour)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.clb_Weapons)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.clb_Implements)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccArmourWeaponsImplements"
        Me.Size = New System.Drawing.Size(440, 166)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
