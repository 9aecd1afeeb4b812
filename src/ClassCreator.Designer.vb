<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClassCreator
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClassCreator))
        Me.flp_ClassControls = New System.Windows.Forms.FlowLayoutPanel
        Me.timer_CheckHTML = New System.Windows.Forms.Timer(Me.components)
        Me.flp_PowerScraps = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btn_SinglePower = New System.Windows.Forms.Button
        Me.btn_DirectoryPower = New System.Windows.Forms.Button
        Me.ClassCreatorMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewClassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadClassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveClassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2.SuspendLayout()
        Me.ClassCreatorMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'flp_ClassControls
        '
        Me.flp_ClassControls.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.flp_ClassControls.AutoScroll = True
        Me.flp_ClassControls.AutoScrollMinSize = New System.Drawing.Size(0, 1000)
        Me.flp_ClassControls.BackColor = System.Drawing.Color.White
        Me.flp_ClassControls.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flp_ClassControls.Location = New System.Drawing.Point(8, 24)
        Me.flp_ClassControls.Name = "flp_ClassControls"
        Me.flp_ClassControls.Size = New System.Drawing.Size(480, 704)
        Me.flp_ClassControls.TabIndex = 1
        '
        'timer_CheckHTML
        '
        Me.timer_CheckHTML.Enabled = True
        '
        'flp_PowerScraps
        '
        Me.flp_PowerScraps.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flp_PowerScraps.AutoScroll = True
        Me.flp_PowerScraps.BackColor = System.Drawing.Color.White
        Me.flp_PowerScraps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_PowerScraps.Location = New System.Drawing.Point(496, 24)
        Me.flp_PowerScraps.Name = "flp_PowerScraps"
        Me.flp_PowerScraps.Size = New System.Drawing.Size(432, 632)
        Me.flp_PowerScraps.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btn_SinglePower)
        Me.Panel2.Controls.Add(Me.btn_DirectoryPower)
        Me.Panel2.Location = New System.Drawing.Point(496, 664)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(432, 64)
        Me.Panel2.TabIndex = 7
        '
        'btn_SinglePower
        '
        Me.btn_SinglePower.Location = New System.Drawing.Point(8, 8)
        Me.btn_SinglePower.Name = "btn_SinglePower"
        Me.btn_SinglePower.Size = New System.Drawing.Size(184, 48)
        Me.btn_SinglePower.TabIndex = 4
        Me.btn_SinglePower.Text = "Import single power"
        Me.btn_SinglePower.UseVisualStyleBackColor = True
        '
        'btn_DirectoryPower
        '
        Me.btn_DirectoryPower.Location = New System.Drawing.Point(240, 8)
        Me.btn_DirectoryPower.Name = "btn_DirectoryPower"
        Me.btn_DirectoryPower.Size = New System.Drawing.Size(184, 48)
        Me.btn_DirectoryPower.TabIndex = 3
        Me.btn_DirectoryPower.Text = "Import directory of powers"
        Me.btn_DirectoryPower.UseVisualStyleBackColor = True
        '
        'ClassCreatorMenuStrip
        '
        Me.ClassCreatorMenuStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClassCreatorMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.ClassCreatorMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.ClassCreatorMenuStrip.Name = "ClassCreatorMenuStrip"
        Me.ClassCreatorMenuStrip.Size = New System.Drawing.Size(938, 24)
        Me.ClassCreatorMenuStrip.TabIndex = 0
        Me.ClassCreatorMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewClassToolStripMenuItem, Me.LoadClassToolStripMenuItem, Me.SaveClassToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripMenuItem1, Me.CloseToolStripMenuItem1, Me.ToolStripSeparator2, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewClassToolStripMenuItem
        '
        Me.NewClassToolStripMenuItem.Name = "NewClassToolStripMenuItem"
        Me.NewClassToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.NewClassToolStripMenuItem.Text = "New Class"
        '
        'LoadClassToolStripMenuItem
        '
        Me.LoadClassToolStripMenuItem.Name = "LoadClassToolStripMenuItem"
        Me.LoadClassToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.LoadClassToolStripMenuItem.Text = "Load Class..."
        '
        'SaveClassToolStripMenuItem
        '
        Me.SaveClassToolStripMenuItem.Name = "SaveClassToolStripMenuItem"
        Me.SaveClassToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.SaveClassToolStripMenuItem.Text = "Save Class..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(135, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Enabled = False
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem1.Text = "Upload..."
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HTMLToolStripMenuItem, Me.PDFToolStripMenuItem, Me.TextToolStripMenuItem})
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        Me.CloseToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.CloseToolStripMenuItem1.Text = "Export"
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HTMLToolStripMenuItem.Text = "HTML..."
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Enabled = False
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.PDFToolStripMenuItem.Text = "PDF..."
        '
        'TextToolStripMenuItem
        '
        Me.TextToolStripMenuItem.Enabled = False
        Me.TextToolStripMenuItem.Name = "TextToolStripMenuItem"
        Me.TextToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.TextToolStripMenuItem.Text = "Text..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(135, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'ClassCreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 732)
        Me.Controls.Add(Me.ClassCreatorMenuStrip)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.flp_PowerScraps)
        Me.Controls.Add(Me.flp_ClassControls)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.ClassCreatorMenuStrip
        Me.MinimumSize = New System.Drawing.Size(954, 768)
        Me.Name = "ClassCreator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Class Creator"
        Me.Panel2.ResumeLayout(False)
        Me.ClassCreatorMenuStrip.ResumeLayout(False)
        Me.ClassCreatorMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flp_ClassControls As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents timer_CheckHTML As System.Windows.Forms.Timer
    Friend WithEvents flp_PowerScraps As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn_SinglePower As System.Windows.Forms.Button
    Friend WithEvents btn_DirectoryPower As System.Windows.Forms.Button
    Friend WithEvents ClassCreatorMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewClassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadClassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveClassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
