Partial Class ccRole
    Inherits ClassControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_Role As System.Windows.Forms.ComboBox

    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb_Role = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Primary role:"
        '
        'cb_Role
        '
        Me.cb_Role.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Role.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Role.FormattingEnabled = True
        Me.cb_Role.Location = New System.Drawing.Point(8, 24)
        Me.cb_Role.Name = "cb_Role"
        Me.cb_Role.Size = New System.Drawing.Size(368, 21)
        Me.cb_Role.TabIndex = 1
        '
        'ccRole
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_Role)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccRole"
        Me.Size = New System.Drawing.Size(386, 60)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
