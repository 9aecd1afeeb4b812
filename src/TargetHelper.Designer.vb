<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TargetHelper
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
        Me.pn_Board = New System.Windows.Forms.Panel
        Me.tb_Range = New System.Windows.Forms.TrackBar
        Me.lbl_Range = New System.Windows.Forms.Label
        Me.lbl_AttackType = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb_AffectedTargets = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cb_NumTargets = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_CasterAlso = New System.Windows.Forms.CheckBox
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.btn_OK = New System.Windows.Forms.Button
        CType(Me.tb_Range, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pn_Board
        '
        Me.pn_Board.BackColor = System.Drawing.Color.Silver
        Me.pn_Board.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_Board.Location = New System.Drawing.Point(8, 72)
        Me.pn_Board.Name = "pn_Board"
        Me.pn_Board.Size = New System.Drawing.Size(546, 546)
        Me.pn_Board.TabIndex = 0
        '
        'tb_Range
        '
        Me.tb_Range.Location = New System.Drawing.Point(8, 8)
        Me.tb_Range.Maximum = 23
        Me.tb_Range.Minimum = -6
        Me.tb_Range.Name = "tb_Range"
        Me.tb_Range.Size = New System.Drawing.Size(544, 45)
        Me.tb_Range.TabIndex = 0
        Me.tb_Range.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tb_Range.Value = 1
        '
        'lbl_Range
        '
        Me.lbl_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Range.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lbl_Range.Location = New System.Drawing.Point(560, 32)
        Me.lbl_Range.Name = "lbl_Range"
        Me.lbl_Range.Size = New System.Drawing.Size(96, 16)
        Me.lbl_Range.TabIndex = 13
        Me.lbl_Range.Text = "1"
        Me.lbl_Range.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_AttackType
        '
        Me.lbl_AttackType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_AttackType.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.lbl_AttackType.Location = New System.Drawing.Point(560, 8)
        Me.lbl_AttackType.Name = "lbl_AttackType"
        Me.lbl_AttackType.Size = New System.Drawing.Size(96, 16)
        Me.lbl_AttackType.TabIndex = 14
        Me.lbl_AttackType.Text = "Ranged"
        Me.lbl_AttackType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Affected targets:"
        '
        'cb_AffectedTargets
        '
        Me.cb_AffectedTargets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_AffectedTargets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_AffectedTargets.FormattingEnabled = True
        Me.cb_AffectedTargets.Location = New System.Drawing.Point(8, 24)
        Me.cb_AffectedTargets.Name = "cb_AffectedTargets"
        Me.cb_AffectedTargets.Size = New System.Drawing.Size(96, 21)
        Me.cb_AffectedTargets.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Number of targets:"
        '
        'cb_NumTargets
        '
        Me.cb_NumTargets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_NumTargets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cb_NumTargets.FormattingEnabled = True
        Me.cb_NumTargets.Location = New System.Drawing.Point(9, 97)
        Me.cb_NumTargets.Name = "cb_NumTargets"
        Me.cb_NumTargets.Size = New System.Drawing.Size(96, 21)
        Me.cb_NumTargets.TabIndex = 19
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.tb_Range)
        Me.Panel1.Controls.Add(Me.lbl_Range)
        Me.Panel1.Controls.Add(Me.lbl_AttackType)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(664, 56)
        Me.Panel1.TabIndex = 20
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cb_CasterAlso)
        Me.Panel2.Controls.Add(Me.btn_Cancel)
        Me.Panel2.Controls.Add(Me.btn_OK)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.cb_AffectedTargets)
        Me.Panel2.Controls.Add(Me.cb_NumTargets)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(560, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(112, 544)
        Me.Panel2.TabIndex = 21
        '
        'cb_CasterAlso
        '
        Me.cb_CasterAlso.AutoSize = True
        Me.cb_CasterAlso.Location = New System.Drawing.Point(8, 48)
        Me.cb_CasterAlso.Name = "cb_CasterAlso"
        Me.cb_CasterAlso.Size = New System.Drawing.Size(80, 17)
        Me.cb_CasterAlso.TabIndex = 24
        Me.cb_CasterAlso.Text = "Caster also"
        Me.cb_CasterAlso.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(8, 504)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(96, 32)
        Me.btn_Cancel.TabIndex = 23
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(8, 472)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(96, 32)
        Me.btn_OK.TabIndex = 22
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'TargetHelper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 625)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pn_Board)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "TargetHelper"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Target Helper"
        CType(Me.tb_Range, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pn_Board As System.Windows.Forms.Panel
    Friend WithEvents tb_Range As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_Range As System.Windows.Forms.Label
    Friend WithEvents lbl_AttackType As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb_AffectedTargets As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cb_NumTargets As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents cb_CasterAlso As System.Windows.Forms.CheckBox
End Class
