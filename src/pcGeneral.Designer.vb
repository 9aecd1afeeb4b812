Partial Class pcGeneral
    Inherits _4eClassCreator.PowerControl

    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_FlavourText As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Level As System.Windows.Forms.Label
    Friend WithEvents cb_Level As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb_PowerType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Class As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

#Region " Code to initialize Designer fields "
    Public Overrides Sub InitializeComponent()
        ' Required for Designer
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.txt_FlavourText = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_Level = New System.Windows.Forms.Label
        Me.cb_Level = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cb_PowerType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_Class = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Title:"
        '
        'txt_Name
        '
        Me.txt_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Name.Location = New System.Drawing.Point(8, 24)
        Me.txt_Name.MaxLength = 36
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(200, 21)
        Me.txt_Name.TabIndex = 1
        '
        'txt_FlavourText
        '
        Me.txt_FlavourText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_FlavourText.Location = New System.Drawing.Point(8, 104)
        Me.txt_FlavourText.Multiline = True
        Me.txt_FlavourText.Name = "txt_FlavourText"
        Me.txt_FlavourText.Size = New System.Drawing.Size(400, 48)
        Me.txt_FlavourText.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Flavour text:"
        '
        'lbl_Level
        '
        Me.lbl_Level.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Level.AutoSize = True
        Me.lbl_Level.Location = New System.Drawing.Point(360, 48)
        Me.lbl_Level.Name = "lbl_Level"
        Me.lbl_Level.Size = New System.Drawing.Size(36, 13)
        Me.lbl_Level.TabIndex = 4
        Me.lbl_Level.Text = "Level:"
        '
        'cb_Level
        '
        Me.cb_Level.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Level.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Level.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_Level.FormattingEnabled = True
        Me.cb_Level.Location = New System.Drawing.Point(360, 64)
        Me.cb_Level.Name = "cb_Level"
        Me.cb_Level.Size = New System.Drawing.Size(48, 21)
        Me.cb_Level.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Power type:"
        '
        'cb_PowerType
        '
        Me.cb_PowerType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_PowerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_PowerType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_PowerType.FormattingEnabled = True
        Me.cb_PowerType.Location = New System.Drawing.Point(8, 64)
        Me.cb_PowerType.Name = "cb_PowerType"
        Me.cb_PowerType.Size = New System.Drawing.Size(344, 21)
        Me.cb_PowerType.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(216, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Class/race:"
        '
        'txt_Class
        '
        Me.txt_Class.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Class.Location = New System.Drawing.Point(216, 24)
        Me.txt_Class.MaxLength = 15
        Me.txt_Class.Name = "txt_Class"
        Me.txt_Class.Size = New System.Drawing.Size(192, 21)
        Me.txt_Class.TabIndex = 9
        '
        'pcGeneral
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_Class)
        Me.Controls.Add(Me.cb_PowerType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cb_Level)
        Me.Controls.Add(Me.lbl_Level)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.txt_FlavourText)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "pcGeneral"
        Me.Size = New System.Drawing.Size(417, 164)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
