Partial Class ccGeneral
    Inherits ClassControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_FlavourText As System.Windows.Forms.TextBox

    Public Overrides Sub InitializeComponent()
        Me.txt_FlavourText = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txt_FlavourText
        '
        Me.txt_FlavourText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_FlavourText.Location = New System.Drawing.Point(8, 64)
        Me.txt_FlavourText.Multiline = True
        Me.txt_FlavourText.Name = "txt_FlavourText"
        Me.txt_FlavourText.Size = New System.Drawing.Size(360, 64)
        Me.txt_FlavourText.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Flavour text:"
        '
        'txt_Name
        '
        Me.txt_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Name.Location = New System.Drawing.Point(8, 24)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(360, 21)
        Me.txt_Name.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'ccGeneral
        '
        Me.Controls.Add(Me.txt_FlavourText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "ccGeneral"
        Me.Size = New System.Drawing.Size(375, 137)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
