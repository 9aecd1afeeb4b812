<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.btn_PowerCreator = New System.Windows.Forms.Button
        Me.btn_ClassCreator = New System.Windows.Forms.Button
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_RaceCreator = New System.Windows.Forms.Button
        Me.btn_CardCreator = New System.Windows.Forms.Button
        Me.btn_About = New System.Windows.Forms.Button
        Me.btn_Help = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btn_PowerCreator
        '
        Me.btn_PowerCreator.Location = New System.Drawing.Point(8, 8)
        Me.btn_PowerCreator.Name = "btn_PowerCreator"
        Me.btn_PowerCreator.Size = New System.Drawing.Size(288, 40)
        Me.btn_PowerCreator.TabIndex = 0
        Me.btn_PowerCreator.Text = "Power Creator"
        Me.btn_PowerCreator.UseVisualStyleBackColor = True
        '
        'btn_ClassCreator
        '
        Me.btn_ClassCreator.Location = New System.Drawing.Point(8, 56)
        Me.btn_ClassCreator.Name = "btn_ClassCreator"
        Me.btn_ClassCreator.Size = New System.Drawing.Size(288, 40)
        Me.btn_ClassCreator.TabIndex = 2
        Me.btn_ClassCreator.Text = "Class Creator"
        Me.btn_ClassCreator.UseVisualStyleBackColor = True
        '
        'btn_Exit
        '
        Me.btn_Exit.Location = New System.Drawing.Point(8, 272)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(288, 40)
        Me.btn_Exit.TabIndex = 4
        Me.btn_Exit.Text = "Exit"
        Me.btn_Exit.UseVisualStyleBackColor = True
        '
        'btn_RaceCreator
        '
        Me.btn_RaceCreator.Enabled = False
        Me.btn_RaceCreator.Location = New System.Drawing.Point(8, 104)
        Me.btn_RaceCreator.Name = "btn_RaceCreator"
        Me.btn_RaceCreator.Size = New System.Drawing.Size(288, 40)
        Me.btn_RaceCreator.TabIndex = 3
        Me.btn_RaceCreator.Text = "Race Creator"
        Me.btn_RaceCreator.UseVisualStyleBackColor = True
        '
        'btn_CardCreator
        '
        Me.btn_CardCreator.Location = New System.Drawing.Point(8, 152)
        Me.btn_CardCreator.Name = "btn_CardCreator"
        Me.btn_CardCreator.Size = New System.Drawing.Size(288, 40)
        Me.btn_CardCreator.TabIndex = 1
        Me.btn_CardCreator.Text = "Power Card Creator"
        Me.btn_CardCreator.UseVisualStyleBackColor = True
        '
        'btn_About
        '
        Me.btn_About.Location = New System.Drawing.Point(152, 224)
        Me.btn_About.Name = "btn_About"
        Me.btn_About.Size = New System.Drawing.Size(144, 40)
        Me.btn_About.TabIndex = 5
        Me.btn_About.Text = "About"
        Me.btn_About.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Location = New System.Drawing.Point(8, 224)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(144, 40)
        Me.btn_Help.TabIndex = 6
        Me.btn_Help.Text = "Help"
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(306, 322)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_About)
        Me.Controls.Add(Me.btn_CardCreator)
        Me.Controls.Add(Me.btn_RaceCreator)
        Me.Controls.Add(Me.btn_Exit)
        Me.Controls.Add(Me.btn_ClassCreator)
        Me.Controls.Add(Me.btn_PowerCreator)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_PowerCreator As System.Windows.Forms.Button
    Friend WithEvents btn_ClassCreator As System.Windows.Forms.Button
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_RaceCreator As System.Windows.Forms.Button
    Friend WithEvents btn_CardCreator As System.Windows.Forms.Button
    Friend WithEvents btn_About As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
End Class
