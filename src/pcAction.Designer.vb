Partial Class pcAction
    Friend WithEvents cb_Action As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Public Overrides Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb_Action = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Action:"
        '
        'cb_Action
        '
        Me.cb_Action.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Action.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_Action.FormattingEnabled = True
        Me.cb_Action.Location = New System.Drawing.Point(8, 24)
        Me.cb_Action.Name = "cb_Action"
        Me.cb_Action.Size = New System.Drawing.Size(397, 21)
        Me.cb_Action.TabIndex = 1
        '
        'pcAction
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_Action)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "pcAction"
        Me.Size = New System.Drawing.Size(415, 56)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
