Partial Class pcAttackPrimary
    Inherits PowerControl

    Public Overrides Sub InitializeComponent()
        Me.lbl_Defense = New System.Windows.Forms.Label
        Me.cb_Defense = New System.Windows.Forms.ComboBox
        Me.cb_Attack = New System.Windows.Forms.ComboBox
        Me.lbl_AttackRoll = New System.Windows.Forms.Label
        Me.cb_DefenseModifier = New System.Windows.Forms.ComboBox
        Me.cb_AttackModifier = New System.Windows.Forms.ComboBox
        Me.lbl_AttackModifier = New System.Windows.Forms.Label
        Me.lbl_DefenseModifier = New System.Windows.Forms.Label
        Me.tb_Attacks = New System.Windows.Forms.TrackBar
        Me.lbl_NumberOfAttacks = New System.Windows.Forms.Label
        Me.cb_PerTarget = New System.Windows.Forms.CheckBox
        Me.lbl_Attacks = New System.Windows.Forms.Label
        Me.cb_AttackSubtype = New System.Windows.Forms.ComboBox
        Me.lbl_Target = New System.Windows.Forms.Label
        Me.lbl_AttackSubType = New System.Windows.Forms.Label
        Me.cb_AttackType = New System.Windows.Forms.ComboBox
        Me.lbl_AttackType = New System.Windows.Forms.Label
        Me.txt_Target = New System.Windows.Forms.TextBox
        Me.btn_TargetHelper = New System.Windows.Forms.Button
        Me.lbl_Miss = New System.Windows.Forms.Label
        Me.txt_Miss = New System.Windows.Forms.TextBox
        Me.lbl_Effect = New System.Windows.Forms.Label
        Me.txt_Effect = New System.Windows.Forms.TextBox
        Me.lbl_SustainAction = New System.Windows.Forms.Label
        Me.txt_SustainEffect = New System.Windows.Forms.TextBox
        Me.lbl_SustainEffect = New System.Windows.Forms.Label
        Me.cb_SustainAction = New System.Windows.Forms.ComboBox
        Me.txt_HitDetails = New System.Windows.Forms.TextBox
        Me.lbl_HitDetails = New System.Windows.Forms.Label
        Me.cb_NotAnAttack = New System.Windows.Forms.CheckBox
        Me.btn_HitHelper = New System.Windows.Forms.Button
        Me.cb_AttackRange = New System.Windows.Forms.ComboBox
        Me.lbl_AttackRange = New System.Windows.Forms.Label
        Me.btn_AutoTarget = New System.Windows.Forms.Button
        CType(Me.tb_Attacks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Defense
        '
        Me.lbl_Defense.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Defense.AutoSize = True
        Me.lbl_Defense.Location = New System.Drawing.Point(304, 32)
        Me.lbl_Defense.Name = "lbl_Defense"
        Me.lbl_Defense.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Defense.TabIndex = 7
        Me.lbl_Defense.Text = "Defense:"
        '
        'cb_Defense
        '
        Me.cb_Defense.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Defense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Defense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_Defense.FormattingEnabled = True
        Me.cb_Defense.Location = New System.Drawing.Point(304, 48)
        Me.cb_Defense.Name = "cb_Defense"
        Me.cb_Defense.Size = New System.Drawing.Size(152, 21)
        Me.cb_Defense.TabIndex = 6
        '
        'cb_Attack
        '
        Me.cb_Attack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Attack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_Attack.FormattingEnabled = True
        Me.cb_Attack.Location = New System.Drawing.Point(8, 48)
        Me.cb_Attack.Name = "cb_Attack"
        Me.cb_Attack.Size = New System.Drawing.Size(152, 21)
        Me.cb_Attack.TabIndex = 5
        '
        'lbl_AttackRoll
        '
        Me.lbl_AttackRoll.AutoSize = True
        Me.lbl_AttackRoll.Location = New System.Drawing.Point(8, 32)
        Me.lbl_AttackRoll.Name = "lbl_AttackRoll"
        Me.lbl_AttackRoll.Size = New System.Drawing.Size(59, 13)
        Me.lbl_AttackRoll.TabIndex = 4
        Me.lbl_AttackRoll.Text = "Attack roll:"
        '
        'cb_DefenseModifier
        '
        Me.cb_DefenseModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_DefenseModifier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_DefenseModifier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_DefenseModifier.FormattingEnabled = True
        Me.cb_DefenseModifier.Location = New System.Drawing.Point(464, 48)
        Me.cb_DefenseModifier.Name = "cb_DefenseModifier"
        Me.cb_DefenseModifier.Size = New System.Drawing.Size(48, 21)
        Me.cb_DefenseModifier.TabIndex = 8
        '
        'cb_AttackModifier
        '
        Me.cb_AttackModifier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_AttackModifier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_AttackModifier.FormattingEnabled = True
        Me.cb_AttackModifier.Location = New System.Drawing.Point(168, 48)
        Me.cb_AttackModifier.Name = "cb_AttackModifier"
        Me.cb_AttackModifier.Size = New System.Drawing.Size(48, 21)
        Me.cb_AttackModifier.TabIndex = 9
        '
        'lbl_AttackModifier
        '
        Me.lbl_AttackModifier.AutoSize = True
        Me.lbl_AttackModifier.Location = New System.Drawing.Point(168, 32)
        Me.lbl_AttackModifier.Name = "lbl_AttackModifier"
        Me.lbl_AttackModifier.Size = New System.Drawing.Size(49, 13)
        Me.lbl_AttackModifier.TabIndex = 10
        Me.lbl_AttackModifier.Text = "Modifier:"
        '
        'lbl_DefenseModifier
        '
        Me.lbl_DefenseModifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_DefenseModifier.AutoSize = True
        Me.lbl_DefenseModifier.Location = New System.Drawing.Point(464, 32)
        Me.lbl_DefenseModifier.Name = "lbl_DefenseModifier"
        Me.lbl_DefenseModifier.Size = New System.Drawing.Size(49, 13)
        Me.lbl_DefenseModifier.TabIndex = 11
        Me.lbl_DefenseModifier.Text = "Modifier:"
        '
        'tb_Attacks
        '
        Me.tb_Attacks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_Attacks.LargeChange = 2
        Me.tb_Attacks.Location = New System.Drawing.Point(8, 280)
        Me.tb_Attacks.Minimum = 1
        Me.tb_Attacks.Name = "tb_Attacks"
        Me.tb_Attacks.Size = New System.Drawing.Size(448, 45)
        Me.tb_Attacks.TabIndex = 12
        Me.tb_Attacks.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tb_Attacks.Value = 1
        '
        'lbl_NumberOfAttacks
        '
        Me.lbl_NumberOfAttacks.AutoSize = True
        Me.lbl_NumberOfAttacks.Location = New System.Drawing.Point(8, 264)
        Me.lbl_NumberOfAttacks.Name = "lbl_NumberOfAttacks"
        Me.lbl_NumberOfAttacks.Size = New System.Drawing.Size(138, 13)
        Me.lbl_NumberOfAttacks.TabIndex = 13
        Me.lbl_NumberOfAttacks.Text = "Number of targets/attacks:"
        '
        'cb_PerTarget
        '
        Me.cb_PerTarget.AutoSize = True
        Me.cb_PerTarget.Enabled = False
        Me.cb_PerTarget.Location = New System.Drawing.Point(8, 328)
        Me.cb_PerTarget.Name = "cb_PerTarget"
        Me.cb_PerTarget.Size = New System.Drawing.Size(98, 17)
        Me.cb_PerTarget.TabIndex = 14
        Me.cb_PerTarget.Text = "One per target"
        Me.cb_PerTarget.UseVisualStyleBackColor = True
        '
        'lbl_Attacks
        '
        Me.lbl_Attacks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Attacks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Attacks.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Attacks.Location = New System.Drawing.Point(464, 288)
        Me.lbl_Attacks.Name = "lbl_Attacks"
        Me.lbl_Attacks.Size = New System.Drawing.Size(48, 24)
        Me.lbl_Attacks.TabIndex = 15
        Me.lbl_Attacks.Text = "1"
        Me.lbl_Attacks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_AttackSubtype
        '
        Me.cb_AttackSubtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_AttackSubtype.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_AttackSubtype.FormattingEnabled = True
        Me.cb_AttackSubtype.Location = New System.Drawing.Point(176, 376)
        Me.cb_AttackSubtype.Name = "cb_AttackSubtype"
        Me.cb_AttackSubtype.Size = New System.Drawing.Size(160, 21)
        Me.cb_AttackSubtype.TabIndex = 18
        '
        'lbl_Target
        '
        Me.lbl_Target.AutoSize = True
        Me.lbl_Target.Location = New System.Drawing.Point(8, 400)
        Me.lbl_Target.Name = "lbl_Target"
        Me.lbl_Target.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Target.TabIndex = 21
        Me.lbl_Target.Text = "Target:"
        '
        'lbl_AttackSubType
        '
        Me.lbl_AttackSubType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_AttackSubType.AutoSize = True
        Me.lbl_AttackSubType.Location = New System.Drawing.Point(176, 360)
        Me.lbl_AttackSubType.Name = "lbl_AttackSubType"
        Me.lbl_AttackSubType.Size = New System.Drawing.Size(84, 13)
        Me.lbl_AttackSubType.TabIndex = 19
        Me.lbl_AttackSubType.Text = "Attack subtype:"
        '
        'cb_AttackType
        '
        Me.cb_AttackType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_AttackType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_AttackType.FormattingEnabled = True
        Me.cb_AttackType.Location = New System.Drawing.Point(8, 376)
        Me.cb_AttackType.Name = "cb_AttackType"
        Me.cb_AttackType.Size = New System.Drawing.Size(160, 21)
        Me.cb_AttackType.TabIndex = 17
        '
        'lbl_AttackType
        '
        Me.lbl_AttackType.AutoSize = True
        Me.lbl_AttackType.Location = New System.Drawing.Point(8, 360)
        Me.lbl_AttackType.Name = "lbl_AttackType"
        Me.lbl_AttackType.Size = New System.Drawing.Size(67, 13)
        Me.lbl_AttackType.TabIndex = 16
        Me.lbl_AttackType.Text = "Attack type:"
        '
        'txt_Target
        '
        Me.txt_Target.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Target.Location = New System.Drawing.Point(8, 416)
        Me.txt_Target.Name = "txt_Target"
        Me.txt_Target.Size = New System.Drawing.Size(384, 21)
        Me.txt_Target.TabIndex = 22
        '
        'btn_TargetHelper
        '
        Me.btn_TargetHelper.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_TargetHelper.Location = New System.Drawing.Point(8, 632)
        Me.btn_TargetHelper.Name = "btn_TargetHelper"
        Me.btn_TargetHelper.Size = New System.Drawing.Size(504, 40)
        Me.btn_TargetHelper.TabIndex = 20
        Me.btn_TargetHelper.Text = "Use the attack type and target helper"
        Me.btn_TargetHelper.UseVisualStyleBackColor = True
        Me.btn_TargetHelper.Visible = False
        '
        'lbl_Miss
        '
        Me.lbl_Miss.AutoSize = True
        Me.lbl_Miss.Location = New System.Drawing.Point(8, 192)
        Me.lbl_Miss.Name = "lbl_Miss"
        Me.lbl_Miss.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Miss.TabIndex = 25
        Me.lbl_Miss.Text = "Miss:"
        '
        'txt_Miss
        '
        Me.txt_Miss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Miss.Location = New System.Drawing.Point(8, 208)
        Me.txt_Miss.Multiline = True
        Me.txt_Miss.Name = "txt_Miss"
        Me.txt_Miss.Size = New System.Drawing.Size(504, 48)
        Me.txt_Miss.TabIndex = 26
        '
        'lbl_Effect
        '
        Me.lbl_Effect.AutoSize = True
        Me.lbl_Effect.Location = New System.Drawing.Point(8, 440)
        Me.lbl_Effect.Name = "lbl_Effect"
        Me.lbl_Effect.Size = New System.Drawing.Size(40, 13)
        Me.lbl_Effect.TabIndex = 32
        Me.lbl_Effect.Text = "Effect:"
        '
        'txt_Effect
        '
        Me.txt_Effect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Effect.Location = New System.Drawing.Point(8, 456)
        Me.txt_Effect.Multiline = True
        Me.txt_Effect.Name = "txt_Effect"
        Me.txt_Effect.Size = New System.Drawing.Size(504, 48)
        Me.txt_Effect.TabIndex = 33
        '
        'lbl_SustainAction
        '
        Me.lbl_SustainAction.AutoSize = True
        Me.lbl_SustainAction.Location = New System.Drawing.Point(8, 512)
        Me.lbl_SustainAction.Name = "lbl_SustainAction"
        Me.lbl_SustainAction.Size = New System.Drawing.Size(78, 13)
        Me.lbl_SustainAction.TabIndex = 34
        Me.lbl_SustainAction.Text = "Sustain action:"
        '
        'txt_SustainEffect
        '
        Me.txt_SustainEffect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_SustainEffect.Location = New System.Drawing.Point(8, 568)
        Me.txt_SustainEffect.Multiline = True
        Me.txt_SustainEffect.Name = "txt_SustainEffect"
        Me.txt_SustainEffect.Size = New System.Drawing.Size(504, 48)
        Me.txt_SustainEffect.TabIndex = 35
        '
        'lbl_SustainEffect
        '
        Me.lbl_SustainEffect.AutoSize = True
        Me.lbl_SustainEffect.Location = New System.Drawing.Point(8, 552)
        Me.lbl_SustainEffect.Name = "lbl_SustainEffect"
        Me.lbl_SustainEffect.Size = New System.Drawing.Size(78, 13)
        Me.lbl_SustainEffect.TabIndex = 36
        Me.lbl_SustainEffect.Text = "Sustain effect:"
        '
        'cb_SustainAction
        '
        Me.cb_SustainAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SustainAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_SustainAction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_SustainAction.FormattingEnabled = True
        Me.cb_SustainAction.Location = New System.Drawing.Point(8, 528)
        Me.cb_SustainAction.Name = "cb_SustainAction"
        Me.cb_SustainAction.Size = New System.Drawing.Size(504, 21)
        Me.cb_SustainAction.TabIndex = 37
        '
        'txt_HitDetails
        '
        Me.txt_HitDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_HitDetails.Location = New System.Drawing.Point(8, 88)
        Me.txt_HitDetails.Multiline = True
        Me.txt_HitDetails.Name = "txt_HitDetails"
        Me.txt_HitDetails.Size = New System.Drawing.Size(504, 48)
        Me.txt_HitDetails.TabIndex = 38
        '
        'lbl_HitDetails
        '
        Me.lbl_HitDetails.AutoSize = True
        Me.lbl_HitDetails.Location = New System.Drawing.Point(8, 72)
        Me.lbl_HitDetails.Name = "lbl_HitDetails"
        Me.lbl_HitDetails.Size = New System.Drawing.Size(24, 13)
        Me.lbl_HitDetails.TabIndex = 39
        Me.lbl_HitDetails.Text = "Hit:"
        '
        'cb_NotAnAttack
        '
        Me.cb_NotAnAttack.AutoSize = True
        Me.cb_NotAnAttack.Location = New System.Drawing.Point(8, 8)
        Me.cb_NotAnAttack.Name = "cb_NotAnAttack"
        Me.cb_NotAnAttack.Size = New System.Drawing.Size(154, 17)
        Me.cb_NotAnAttack.TabIndex = 41
        Me.cb_NotAnAttack.Text = "This effect is not an attack"
        Me.cb_NotAnAttack.UseVisualStyleBackColor = True
        '
        'btn_HitHelper
        '
        Me.btn_HitHelper.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_HitHelper.Location = New System.Drawing.Point(8, 144)
        Me.btn_HitHelper.Name = "btn_HitHelper"
        Me.btn_HitHelper.Size = New System.Drawing.Size(504, 40)
        Me.btn_HitHelper.TabIndex = 42
        Me.btn_HitHelper.Text = "Use hit helper"
        Me.btn_HitHelper.UseVisualStyleBackColor = True
        '
        'cb_AttackRange
        '
        Me.cb_AttackRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_AttackRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_AttackRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_AttackRange.FormattingEnabled = True
        Me.cb_AttackRange.Location = New System.Drawing.Point(440, 376)
        Me.cb_AttackRange.Name = "cb_AttackRange"
        Me.cb_AttackRange.Size = New System.Drawing.Size(72, 21)
        Me.cb_AttackRange.TabIndex = 43
        '
        'lbl_AttackRange
        '
        Me.lbl_AttackRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_AttackRange.AutoSize = True
        Me.lbl_AttackRange.Location = New System.Drawing.Point(440, 360)
        Me.lbl_AttackRange.Name = "lbl_AttackRange"
        Me.lbl_AttackRange.Size = New System.Drawing.Size(73, 13)
        Me.lbl_AttackRange.TabIndex = 44
        Me.lbl_AttackRange.Text = "Attack range:"
        '
        'btn_AutoTarget
        '
        Me.btn_AutoTarget.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_AutoTarget.Location = New System.Drawing.Point(400, 416)
        Me.btn_AutoTarget.Name = "btn_AutoTarget"
        Me.btn_AutoTarget.Size = New System.Drawing.Size(112, 24)
        Me.btn_AutoTarget.TabIndex = 45
        Me.btn_AutoTarget.Text = "Autodetect target"
        Me.btn_AutoTarget.UseVisualStyleBackColor = True
        '
        'pcAttackPrimary
        '
        Me.Controls.Add(Me.btn_AutoTarget)
        Me.Controls.Add(Me.cb_AttackRange)
        Me.Controls.Add(Me.lbl_AttackRange)
        Me.Controls.Add(Me.btn_HitHelper)
        Me.Controls.Add(Me.cb_NotAnAttack)
        Me.Controls.Add(Me.lbl_HitDetails)
        Me.Controls.Add(Me.txt_HitDetails)
        Me.Controls.Add(Me.lbl_Miss)
        Me.Controls.Add(Me.txt_Miss)
        Me.Controls.Add(Me.cb_AttackSubtype)
        Me.Controls.Add(Me.lbl_Target)
        Me.Controls.Add(Me.lbl_AttackSubType)
        Me.Controls.Add(Me.cb_AttackType)
        Me.Controls.Add(Me.lbl_AttackType)
        Me.Controls.Add(Me.txt_Target)
        Me.Controls.Add(Me.lbl_Attacks)
        Me.Controls.Add(Me.cb_PerTarget)
        Me.Controls.Add(Me.lbl_NumberOfAttacks)
        Me.Controls.Add(Me.tb_Attacks)
        Me.Controls.Add(Me.lbl_DefenseModifier)
        Me.Controls.Add(Me.lbl_AttackModifier)
        Me.Controls.Add(Me.cb_AttackModifier)
        Me.Controls.Add(Me.cb_DefenseModifier)
        Me.Controls.Add(Me.lbl_Defense)
        Me.Controls.Add(Me.cb_Defense)
        Me.Controls.Add(Me.cb_Attack)
        Me.Controls.Add(Me.lbl_AttackRoll)
        Me.Controls.Add(Me.cb_SustainAction)
        Me.Controls.Add(Me.lbl_SustainEffect)
        Me.Controls.Add(Me.lbl_SustainAction)
        Me.Controls.Add(Me.txt_SustainEffect)
        Me.Controls.Add(Me.lbl_Effect)
        Me.Controls.Add(Me.txt_Effect)
        Me.Controls.Add(Me.btn_TargetHelper)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "pcAttackPrimary"
        Me.Size = New System.Drawing.Size(521, 625)
        CType(Me.tb_Attacks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_AttackModifier As System.Windows.Forms.Label
    Friend WithEvents cb_AttackModifier As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_DefenseModifier As System.Windows.Forms.Label
    Friend WithEvents tb_Attacks As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_NumberOfAttacks As System.Windows.Forms.Label
    Friend WithEvents cb_PerTarget As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Attacks As System.Windows.Forms.Label
    Friend WithEvents cb_DefenseModifier As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_AttackRoll As System.Windows.Forms.Label
    Friend WithEvents cb_Attack As System.Windows.Forms.ComboBox
    Friend WithEvents cb_Defense As System.Windows.Forms.ComboBox
    Friend WithEvents cb_AttackSubtype As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Target As System.Windows.Forms.Label
    Friend WithEvents lbl_AttackSubType As System.Windows.Forms.Label
    Friend WithEvents cb_AttackType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_AttackType As System.Windows.Forms.Label
    Friend WithEvents txt_Target As System.Windows.Forms.TextBox
    Friend WithEvents btn_TargetHelper As System.Windows.Forms.Button
    Friend WithEvents lbl_Miss As System.Windows.Forms.Label
    Friend WithEvents txt_Miss As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Effect As System.Windows.Forms.Label
    Friend WithEvents txt_Effect As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SustainAction As System.Windows.Forms.Label
    Friend WithEvents txt_SustainEffect As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SustainEffect As System.Windows.Forms.Label
    Friend WithEvents cb_SustainAction As System.Windows.Forms.ComboBox
    Friend WithEvents txt_HitDetails As System.Windows.Forms.TextBox
    Friend WithEvents lbl_HitDetails As System.Windows.Forms.Label
    Friend WithEvents cb_NotAnAttack As System.Windows.Forms.CheckBox
    Friend WithEvents btn_HitHelper As System.Windows.Forms.Button
    Friend WithEvents cb_AttackRange As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_AttackRange As System.Windows.Forms.Label
    Friend WithEvents btn_AutoTarget As System.Windows.Forms.Button
    Friend WithEvents lbl_Defense As System.Windows.Forms.Label

End Class
