<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PowerCardCreator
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PowerCardCreator))
    Me.pn_PowerCard = New System.Windows.Forms.Panel
    Me.wb_PowerCard = New System.Windows.Forms.WebBrowser
    Me.btn_LoadSinglePower = New System.Windows.Forms.Button
    Me.flp_Powers = New System.Windows.Forms.FlowLayoutPanel
    Me.btn_LoadPowers = New System.Windows.Forms.Button
    Me.btn_LoadCardTemplate = New System.Windows.Forms.Button
    Me.btn_Close = New System.Windows.Forms.Button
    Me.btn_Export = New System.Windows.Forms.Button
    Me.cb_ExportFormat = New System.Windows.Forms.ComboBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.pn_PowerCard.SuspendLayout()
    Me.SuspendLayout()
    '
    'pn_PowerCard
    '
    Me.pn_PowerCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pn_PowerCard.Controls.Add(Me.wb_PowerCard)
    Me.pn_PowerCard.Location = New System.Drawing.Point(8, 8)
    Me.pn_PowerCard.Name = "pn_PowerCard"
    Me.pn_PowerCard.Size = New System.Drawing.Size(527, 464)
    Me.pn_PowerCard.TabIndex = 0
    '
    'wb_PowerCard
    '
    Me.wb_PowerCard.Dock = System.Windows.Forms.DockStyle.Fill
    Me.wb_PowerCard.Location = New System.Drawing.Point(0, 0)
    Me.wb_PowerCard.MinimumSize = New System.Drawing.Size(20, 20)
    Me.wb_PowerCard.Name = "wb_PowerCard"
    Me.wb_PowerCard.Size = New System.Drawing.Size(525, 462)
    Me.wb_PowerCard.TabIndex = 1
    '
    'btn_LoadSinglePower
    '
    Me.btn_LoadSinglePower.Location = New System.Drawing.Point(136, 480)
    Me.btn_LoadSinglePower.Name = "btn_LoadSinglePower"
    Me.btn_LoadSinglePower.Size = New System.Drawing.Size(128, 40)
    Me.btn_LoadSinglePower.TabIndex = 3
    Me.btn_LoadSinglePower.Text = "Load single power"
    Me.btn_LoadSinglePower.UseVisualStyleBackColor = True
    '
    'flp_Powers
    '
    Me.flp_Powers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.flp_Powers.AutoScroll = True
    Me.flp_Powers.BackColor = System.Drawing.Color.White
    Me.flp_Powers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.flp_Powers.Location = New System.Drawing.Point(544, 8)
    Me.flp_Powers.Name = "flp_Powers"
    Me.flp_Powers.Padding = New System.Windows.Forms.Padding(8)
    Me.flp_Powers.Size = New System.Drawing.Size(432, 465)
    Me.flp_Powers.TabIndex = 4
    '
    'btn_LoadPowers
    '
    Me.btn_LoadPowers.Location = New System.Drawing.Point(264, 480)
    Me.btn_LoadPowers.Name = "btn_LoadPowers"
    Me.btn_LoadPowers.Size = New System.Drawing.Size(128, 40)
    Me.btn_LoadPowers.TabIndex = 5
    Me.btn_LoadPowers.Text = "Load directory"
    Me.btn_LoadPowers.UseVisualStyleBackColor = True
    '
    'btn_LoadCardTemplate
    '
    Me.btn_LoadCardTemplate.Location = New System.Drawing.Point(8, 480)
    Me.btn_LoadCardTemplate.Name = "btn_LoadCardTemplate"
    Me.btn_LoadCardTemplate.Size = New System.Drawing.Size(128, 40)
    Me.btn_LoadCardTemplate.TabIndex = 6
    Me.btn_LoadCardTemplate.Text = "Load card template"
    Me.btn_LoadCardTemplate.UseVisualStyleBackColor = True
    '
    'btn_Close
    '
    Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btn_Close.Location = New System.Drawing.Point(848, 481)
    Me.btn_Close.Name = "btn_Close"
    Me.btn_Close.Size = New System.Drawing.Size(128, 40)
    Me.btn_Close.TabIndex = 7
    Me.btn_Close.Text = "Close"
    Me.btn_Close.UseVisualStyleBackColor = True
    '
    'btn_Export
    '
    Me.btn_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btn_Export.Location = New System.Drawing.Point(720, 481)
    Me.btn_Export.Name = "btn_Export"
    Me.btn_Export.Size = New System.Drawing.Size(128, 40)
    Me.btn_Export.TabIndex = 8
    Me.btn_Export.Text = "Export"
    Me.btn_Export.UseVisualStyleBackColor = True
    '
    'cb_ExportFormat
    '
    Me.cb_ExportFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cb_ExportFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cb_ExportFormat.FormattingEnabled = True
    Me.cb_ExportFormat.Items.AddRange(New Object() {"HTML", "PDF", "Text"})
    Me.cb_ExportFormat.Location = New System.Drawing.Point(544, 497)
    Me.cb_ExportFormat.Name = "cb_ExportFormat"
    Me.cb_ExportFormat.Size = New System.Drawing.Size(169, 21)
    Me.cb_ExportFormat.TabIndex = 9
    '
    'Label1
    '
    Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(544, 481)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(78, 13)
    Me.Label1.TabIndex = 10
    Me.Label1.Text = "Export format:"
    '
    'PowerCardCreator
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(984, 530)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.cb_ExportFormat)
    Me.Controls.Add(Me.btn_Export)
    Me.Controls.Add(Me.btn_Close)
    Me.Controls.Add(Me.btn_LoadCardTemplate)
    Me.Controls.Add(Me.btn_LoadPowers)
    Me.Controls.Add(Me.flp_Powers)
    Me.Controls.Add(Me.btn_LoadSinglePower)
    Me.Controls.Add(Me.pn_PowerCard)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MinimumSize = New System.Drawing.Size(1000, 469)
    Me.Name = "PowerCardCreator"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Power Card Creator"
    Me.pn_PowerCard.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents pn_PowerCard As System.Windows.Forms.Panel
  Friend WithEvents wb_PowerCard As System.Windows.Forms.WebBrowser
  Friend WithEvents btn_LoadSinglePower As System.Windows.Forms.Button
  Friend WithEvents flp_Powers As System.Windows.Forms.FlowLayoutPanel
  Friend WithEvents btn_LoadPowers As System.Windows.Forms.Button
  Friend WithEvents btn_LoadCardTemplate As System.Windows.Forms.Button
  Friend WithEvents btn_Close As System.Windows.Forms.Button
  Friend WithEvents btn_Export As System.Windows.Forms.Button
  Friend WithEvents cb_ExportFormat As System.Windows.Forms.ComboBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
