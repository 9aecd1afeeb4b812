Partial Class ccKeyAbilities
    Inherits ClassControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_PrimaryAbility As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_SecondaryAbility As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_TertiaryAbility As System.Windows.Forms.ComboBox

    Public Overrides Sub InitializeComponent()
        Me.cb_TertiaryAbility = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cb_SecondaryAbility = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cb_PrimaryAbility = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cb_TertiaryAbility
        '
        Me.cb_TertiaryAbility.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_TertiaryAbility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_TertiaryAbility.Enabled = False
        Me.cb_TertiaryAbility.FormattingEnabled = True
        Me.cb_TertiaryAbility.Location = New System.Drawing.Point(8, 104)
        Me.cb_TertiaryAbility.Name = "cb_TertiaryAbility"
        Me.cb_TertiaryAbility.Size = New System.Drawing.Size(360, 21)
        Me.cb_TertiaryAbility.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Tertiary ability:"
        '
        'cb_SecondaryAbility
        '
        Me.cb_SecondaryAbility.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SecondaryAbility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_SecondaryAbility.Enabled = False
        Me.cb_SecondaryAbility.FormattingEnabled = True
        Me.cb_SecondaryAbility.Location = New System.Drawing.Point(8, 64)
        Me.cb_SecondaryAbility.Name = "cb_SecondaryAbility"
        Me.cb_SecondaryAbility.Size = New System.Drawing.Size(360, 21)
        Me.cb_SecondaryAbility.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Secondary ability:"
        '
        'cb_PrimaryAbility
        '
        Me.cb_PrimaryAbility.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_PrimaryAbility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_PrimaryAbility.FormattingEnabled = True
        Me.cb_PrimaryAbility.Location = New System.Drawing.Point(8, 24)
        Me.cb_PrimaryAbility.Name = "cb_PrimaryAbility"
        Me.cb_PrimaryAbility.Size = New System.Drawing.Size(360, 21)
        Me.cb_PrimaryAbility.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Primary ability:"
        '
        'ccKeyAbilities
        '
        Me.Controls.Add(Me.cb_TertiaryAbility)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb_SecondaryAbility)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb_PrimaryAbility)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccKeyAbilities"
        Me.Size = New System.Drawing.Size(375, 137)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
