Partial Class pcKeywords
    Friend WithEvents cb_Frequency As System.Windows.Forms.ComboBox
    Friend WithEvents cb_PowerSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents clb_Accessories As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents clb_EffectTypes As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents clb_DamageTypes As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb_Frequency = New System.Windows.Forms.ComboBox
        Me.cb_PowerSource = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.clb_Accessories = New System.Windows.Forms.CheckedListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.clb_EffectTypes = New System.Windows.Forms.CheckedListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.clb_DamageTypes = New System.Windows.Forms.CheckedListBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Frequency:"
        '
        'cb_Frequency
        '
        Me.cb_Frequency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Frequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Frequency.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_Frequency.FormattingEnabled = True
        Me.cb_Frequency.Location = New System.Drawing.Point(8, 24)
        Me.cb_Frequency.Name = "cb_Frequency"
        Me.cb_Frequency.Size = New System.Drawing.Size(200, 21)
        Me.cb_Frequency.TabIndex = 1
        '
        'cb_PowerSource
        '
        Me.cb_PowerSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_PowerSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_PowerSource.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_PowerSource.FormattingEnabled = True
        Me.cb_PowerSource.Location = New System.Drawing.Point(216, 24)
        Me.cb_PowerSource.Name = "cb_PowerSource"
        Me.cb_PowerSource.Size = New System.Drawing.Size(200, 21)
        Me.cb_PowerSource.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(216, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Power source:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(302, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Accessories:"
        '
        'clb_Accessories
        '
        Me.clb_Accessories.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clb_Accessories.CheckOnClick = True
        Me.clb_Accessories.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clb_Accessories.FormattingEnabled = True
        Me.clb_Accessories.Location = New System.Drawing.Point(302, 72)
        Me.clb_Accessories.Name = "clb_Accessories"
        Me.clb_Accessories.Size = New System.Drawing.Size(112, 160)
        Me.clb_Accessories.Sorted = True
        Me.clb_Accessories.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(155, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Effect types:"
        '
        'clb_EffectTypes
        '
        Me.clb_EffectTypes.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.clb_EffectTypes.CheckOnClick = True
        Me.clb_EffectTypes.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clb_EffectTypes.FormattingEnabled = True
        Me.clb_EffectTypes.Location = New System.Drawing.Point(155, 72)
        Me.clb_EffectTypes.Name = "clb_EffectTypes"
        Me.clb_EffectTypes.Size = New System.Drawing.Size(112, 160)
        Me.clb_EffectTypes.Sorted = True
        Me.clb_EffectTypes.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Damage types:"
        '
        'clb_DamageTypes
        '
        Me.clb_DamageTypes.CheckOnClick = True
        Me.clb_DamageTypes.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clb_DamageTypes.FormattingEnabled = True
        Me.clb_DamageTypes.Location = New System.Drawing.Point(8, 72)
        Me.clb_DamageTypes.Name = "clb_DamageTypes"
        Me.clb_DamageTypes.Size = New System.Drawing.Size(112, 160)
        Me.clb_DamageTypes.Sorted = True
        Me.clb_DamageTypes.TabIndex = 6
        '
        'pcKeywordsMajor
        '
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.clb_Accessories)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.clb_EffectTypes)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.clb_DamageTypes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb_PowerSource)
        Me.Controls.Add(Me.cb_Frequency)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "pcKeywordsMajor"
        Me.Size = New System.Drawing.Size(423, 241)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
