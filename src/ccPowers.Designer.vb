Partial Public Class ccPowers
    Friend WithEvents flp_Powers As System.Windows.Forms.FlowLayoutPanel

    Public Overrides Sub InitializeComponent()
        Me.flp_Powers = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'flp_Powers
        '
        Me.flp_Powers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flp_Powers.AutoScroll = True
        Me.flp_Powers.BackColor = System.Drawing.Color.White
        Me.flp_Powers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_Powers.Location = New System.Drawing.Point(8, 8)
        Me.flp_Powers.Name = "flp_Powers"
        Me.flp_Powers.Size = New System.Drawing.Size(440, 296)
        Me.flp_Powers.TabIndex = 2
        '
        'ccPowers
        '
        Me.Controls.Add(Me.flp_Powers)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccPowers"
        Me.Size = New System.Drawing.Size(459, 316)
        Me.ResumeLayout(False)

    End Sub
End Class
