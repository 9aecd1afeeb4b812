<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PowerCreator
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PowerCreator))
        Me.flp_PowerControls = New System.Windows.Forms.FlowLayoutPanel()
        Me.wb_PowerHTML = New System.Windows.Forms.WebBrowser()
        Me.pn_PowerHTML = New System.Windows.Forms.Panel()
        Me.timer_CheckHTML = New System.Windows.Forms.Timer(Me.components)
        Me.PowerCreatorMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewPowerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadPowerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SavePowerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pn_PowerHTML.SuspendLayout()
        Me.PowerCreatorMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'flp_PowerControls
        '
        Me.flp_PowerControls.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.flp_PowerControls.AutoScroll = True
        Me.flp_PowerControls.AutoScrollMinSize = New System.Drawing.Size(0, 1000)
        Me.flp_PowerControls.BackColor = System.Drawing.Color.White
        Me.flp_PowerControls.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flp_PowerControls.Location = New System.Drawing.Point(8, 24)
        Me.flp_PowerControls.Name = "flp_PowerControls"
        Me.flp_PowerControls.Size = New System.Drawing.Size(520, 704)
        Me.flp_PowerControls.TabIndex = 0
        '
        'wb_PowerHTML
        '
        Me.wb_PowerHTML.AllowWebBrowserDrop = False
        Me.wb_PowerHTML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb_PowerHTML.IsWebBrowserContextMenuEnabled = False
        Me.wb_PowerHTML.Location = New System.Drawing.Point(0, 0)
        Me.wb_PowerHTML.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb_PowerHTML.Name = "wb_PowerHTML"
        Me.wb_PowerHTML.ScriptErrorsSuppressed = True
        Me.wb_PowerHTML.Size = New System.Drawing.Size(392, 702)
        Me.wb_PowerHTML.TabIndex = 1
        Me.wb_PowerHTML.WebBrowserShortcutsEnabled = False
        '
        'pn_PowerHTML
        '
        Me.pn_PowerHTML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn_PowerHTML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn_PowerHTML.Controls.Add(Me.wb_PowerHTML)
        Me.pn_PowerHTML.Location = New System.Drawing.Point(536, 24)
        Me.pn_PowerHTML.Name = "pn_PowerHTML"
        Me.pn_PowerHTML.Size = New System.Drawing.Size(394, 704)
        Me.pn_PowerHTML.TabIndex = 2
        '
        'timer_CheckHTML
        '
        Me.timer_CheckHTML.Enabled = True
        '
        'PowerCreatorMenuStrip
        '
        Me.PowerCreatorMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.PowerCreatorMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.PowerCreatorMenuStrip.Name = "PowerCreatorMenuStrip"
        Me.PowerCreatorMenuStrip.Size = New System.Drawing.Size(937, 24)
        Me.PowerCreatorMenuStrip.TabIndex = 5
        Me.PowerCreatorMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewPowerToolStripMenuItem, Me.LoadPowerToolStripMenuItem, Me.SavePowerToolStripMenuItem, Me.ToolStripSeparator1, Me.UploadToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ToolStripSeparator2, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewPowerToolStripMenuItem
        '
        Me.NewPowerToolStripMenuItem.Name = "NewPowerToolStripMenuItem"
        Me.NewPowerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NewPowerToolStripMenuItem.Text = "New Power"
        '
        'LoadPowerToolStripMenuItem
        '
        Me.LoadPowerToolStripMenuItem.Name = "LoadPowerToolStripMenuItem"
        Me.LoadPowerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LoadPowerToolStripMenuItem.Text = "Load Power..."
        '
        'SavePowerToolStripMenuItem
        '
        Me.SavePowerToolStripMenuItem.Name = "SavePowerToolStripMenuItem"
        Me.SavePowerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SavePowerToolStripMenuItem.Text = "Save Power..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'UploadToolStripMenuItem
        '
        Me.UploadToolStripMenuItem.Enabled = False
        Me.UploadToolStripMenuItem.Name = "UploadToolStripMenuItem"
        Me.UploadToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UploadToolStripMenuItem.Text = "Upload..."
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HTMLToolStripMenuItem, Me.PDFToolStripMenuItem, Me.TextToolStripMenuItem})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.HTMLToolStripMenuItem.Text = "HTML"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Enabled = False
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.PDFToolStripMenuItem.Text = "PDF"
        '
        'TextToolStripMenuItem
        '
        Me.TextToolStripMenuItem.Enabled = False
        Me.TextToolStripMenuItem.Name = "TextToolStripMenuItem"
        Me.TextToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.TextToolStripMenuItem.Text = "Text"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'PowerCreator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(937, 732)
        Me.Controls.Add(Me.pn_PowerHTML)
        Me.Controls.Add(Me.flp_PowerControls)
        Me.Controls.Add(Me.PowerCreatorMenuStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.PowerCreatorMenuStrip
        Me.MinimumSize = New System.Drawing.Size(953, 768)
        Me.Name = "PowerCreator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Power Creator"
        Me.pn_PowerHTML.ResumeLayout(False)
        Me.PowerCreatorMenuStrip.ResumeLayout(False)
        Me.PowerCreatorMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flp_PowerControls As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents wb_PowerHTML As System.Windows.Forms.WebBrowser
    Friend WithEvents pn_PowerHTML As System.Windows.Forms.Panel
    Friend WithEvents timer_CheckHTML As System.Windows.Forms.Timer
    Friend WithEvents PowerCreatorMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewPowerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadPowerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SavePowerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
