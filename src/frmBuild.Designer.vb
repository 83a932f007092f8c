<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuild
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

    'NOTE: the Windows Form Designer requires the following procedure
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuild))
        Me.RTF1 = New System.Windows.Forms.RichTextBox()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.tsFG = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBG = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsText = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsFont = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBack = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsSave = New System.Windows.Forms.ToolStripButton()
        Me.btnShowHide = New System.Windows.Forms.Button()
        Me.gbClone = New System.Windows.Forms.GroupBox()
        Me.chkKeepOnTop = New System.Windows.Forms.CheckBox()
        Me.chkBorder = New System.Windows.Forms.CheckBox()
        Me.chkRelative = New System.Windows.Forms.CheckBox()
        Me.gbTransparancy = New System.Windows.Forms.GroupBox()
        Me.chkTransparent = New System.Windows.Forms.CheckBox()
        Me.tbTransparency = New System.Windows.Forms.TrackBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tb_zoom = New System.Windows.Forms.TrackBar()
        Me.gbZoom = New System.Windows.Forms.GroupBox()
        Me.colorDlg = New System.Windows.Forms.ColorDialog()
        Me.FontDlg = New System.Windows.Forms.FontDialog()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.ts.SuspendLayout()
        Me.gbClone.SuspendLayout()
        Me.gbTransparancy.SuspendLayout()
        CType(Me.tbTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_zoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbZoom.SuspendLayout()
        Me.SuspendLayout()
        '
        'RTF1
        '
        Me.RTF1.AllowDrop = True
        Me.RTF1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.RTF1.AutoSize = True
        Me.RTF1.BackColor = System.Drawing.Color.LemonChiffon
        Me.RTF1.EnableAutoDragDrop = True
        Me.RTF1.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTF1.Location = New System.Drawing.Point(0, 84)
        Me.RTF1.Name = "RTF1"
        Me.RTF1.Size = New System.Drawing.Size(406, 126)
        Me.RTF1.TabIndex = 3
        Me.RTF1.Text = ""
        '
        'ts
        '
        Me.ts.AllowItemReorder = True
        Me.ts.AllowMerge = False
        Me.ts.BackColor = System.Drawing.Color.LightBlue
        Me.ts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsFG, Me.ToolStripSeparator3, Me.tsBG, Me.ToolStripSeparator4, Me.tsText, Me.ToolStripSeparator5, Me.tsFont, Me.ToolStripSeparator6, Me.tsBack, Me.ToolStripSeparator1, Me.tsOpen, Me.ToolStripSeparator2, Me.tsSave})
        Me.ts.Location = New System.Drawing.Point(0, 208)
        Me.ts.Name = "ts"
        Me.ts.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ts.Size = New System.Drawing.Size(407, 30)
        Me.ts.TabIndex = 11
        Me.ts.Text = "ToolStrip1"
        Me.ToolTip1.SetToolTip(Me.ts, "Hint - reorder tool menu, press ALT key")
        '
        'tsFG
        '
        Me.tsFG.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tsFG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsFG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsFG.ForeColor = System.Drawing.Color.Maroon
        Me.tsFG.Image = CType(resources.GetObject("tsFG.Image"), System.Drawing.Image)
        Me.tsFG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFG.Name = "tsFG"
        Me.tsFG.Size = New System.Drawing.Size(54, 27)
        Me.tsFG.Text = "Text FG"
        Me.tsFG.ToolTipText = "Text foreground color"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'tsBG
        '
        Me.tsBG.BackColor = System.Drawing.Color.Thistle
        Me.tsBG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBG.Image = CType(resources.GetObject("tsBG.Image"), System.Drawing.Image)
        Me.tsBG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBG.Name = "tsBG"
        Me.tsBG.Size = New System.Drawing.Size(51, 27)
        Me.tsBG.Text = "Text BG"
        Me.tsBG.ToolTipText = "Text background color"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 30)
        '
        'tsText
        '
        Me.tsText.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsText.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmLeft, Me.tsmCenter, Me.tsmRight})
        Me.tsText.Image = CType(resources.GetObject("tsText.Image"), System.Drawing.Image)
        Me.tsText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsText.Name = "tsText"
        Me.tsText.Size = New System.Drawing.Size(73, 27)
        Me.tsText.Text = "Text Align"
        '
        'tsmLeft
        '
        Me.tsmLeft.Name = "tsmLeft"
        Me.tsmLeft.Size = New System.Drawing.Size(109, 22)
        Me.tsmLeft.Text = "Left"
        '
        'tsmCenter
        '
        Me.tsmCenter.Name = "tsmCenter"
        Me.tsmCenter.Size = New System.Drawing.Size(109, 22)
        Me.tsmCenter.Text = "Center"
        '
        'tsmRight
        '
        Me.tsmRight.Name = "tsmRight"
        Me.tsmRight.Size = New System.Drawing.Size(109, 22)
        Me.tsmRight.Text = "Right"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 30)
        '
        'tsFont
        '
        Me.tsFont.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tsFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsFont.Font = New System.Drawing.Font("Brush Script MT", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsFont.ForeColor = System.Drawing.Color.DimGray
        Me.tsFont.Image = CType(resources.GetObject("tsFont.Image"), System.Drawing.Image)
        Me.tsFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFont.Name = "tsFont"
        Me.tsFont.Size = New System.Drawing.Size(43, 27)
        Me.tsFont.Text = "Font"
        Me.tsFont.ToolTipText = " "
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 30)
        '
        'tsBack
        '
        Me.tsBack.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tsBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsBack.Image = CType(resources.GetObject("tsBack.Image"), System.Drawing.Image)
        Me.tsBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBack.Name = "tsBack"
        Me.tsBack.Size = New System.Drawing.Size(56, 27)
        Me.tsBack.Text = "Body BG"
        Me.tsBack.ToolTipText = "Body background color"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'tsOpen
        '
        Me.tsOpen.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tsOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsOpen.Image = CType(resources.GetObject("tsOpen.Image"), System.Drawing.Image)
        Me.tsOpen.ImageTransparentColor = System.Drawing.Color.LightPink
        Me.tsOpen.Name = "tsOpen"
        Me.tsOpen.Size = New System.Drawing.Size(40, 27)
        Me.tsOpen.Text = "Open"
        Me.tsOpen.ToolTipText = "Open file"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'tsSave
        '
        Me.tsSave.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.tsSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsSave.Image = CType(resources.GetObject("tsSave.Image"), System.Drawing.Image)
        Me.tsSave.ImageTransparentColor = System.Drawing.Color.LightPink
        Me.tsSave.Name = "tsSave"
        Me.tsSave.Size = New System.Drawing.Size(35, 27)
        Me.tsSave.Text = "Save"
        Me.tsSave.ToolTipText = "Save file"
        '
        'btnShowHide
        '
        Me.btnShowHide.BackColor = System.Drawing.Color.OliveDrab
        Me.btnShowHide.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowHide.ForeColor = System.Drawing.Color.White
        Me.btnShowHide.Location = New System.Drawing.Point(1, 13)
        Me.btnShowHide.Name = "btnShowHide"
        Me.btnShowHide.Size = New System.Drawing.Size(50, 42)
        Me.btnShowHide.TabIndex = 12
        Me.btnShowHide.Text = "Show Clone"
        Me.btnShowHide.UseVisualStyleBackColor = False
        '
        'gbClone
        '
        Me.gbClone.Controls.Add(Me.chkKeepOnTop)
        Me.gbClone.Controls.Add(Me.btnShowHide)
        Me.gbClone.Controls.Add(Me.chkBorder)
        Me.gbClone.Controls.Add(Me.chkRelative)
        Me.gbClone.Controls.Add(Me.gbTransparancy)
        Me.gbClone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbClone.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbClone.Location = New System.Drawing.Point(1, 1)
        Me.gbClone.Name = "gbClone"
        Me.gbClone.Size = New System.Drawing.Size(249, 72)
        Me.gbClone.TabIndex = 32
        Me.gbClone.TabStop = False
        Me.gbClone.Text = " Clone "
        '
        'chkKeepOnTop
        '
        Me.chkKeepOnTop.AutoSize = True
        Me.chkKeepOnTop.Location = New System.Drawing.Point(173, 17)
        Me.chkKeepOnTop.Name = "chkKeepOnTop"
        Me.chkKeepOnTop.Size = New System.Drawing.Size(73, 17)
        Me.chkKeepOnTop.TabIndex = 33
        Me.chkKeepOnTop.Text = "Keep Top"
        Me.ToolTip1.SetToolTip(Me.chkKeepOnTop, "Keep Clone window topmost")
        Me.chkKeepOnTop.UseVisualStyleBackColor = True
        '
        'chkBorder
        '
        Me.chkBorder.AutoSize = True
        Me.chkBorder.Location = New System.Drawing.Point(111, 17)
        Me.chkBorder.Name = "chkBorder"
        Me.chkBorder.Size = New System.Drawing.Size(57, 17)
        Me.chkBorder.TabIndex = 31
        Me.chkBorder.Text = "Border"
        Me.chkBorder.UseVisualStyleBackColor = True
        '
        'chkRelative
        '
        Me.chkRelative.AutoSize = True
        Me.chkRelative.Checked = True
        Me.chkRelative.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRelative.Location = New System.Drawing.Point(57, 17)
        Me.chkRelative.Name = "chkRelative"
        Me.chkRelative.Size = New System.Drawing.Size(53, 17)
        Me.chkRelative.TabIndex = 28
        Me.chkRelative.Text = "Move"
        Me.ToolTip1.SetToolTip(Me.chkRelative, "Relative move")
        Me.chkRelative.UseVisualStyleBackColor = True
        '
        'gbTransparancy
        '
        Me.gbTransparancy.Controls.Add(Me.chkTransparent)
        Me.gbTransparancy.Controls.Add(Me.tbTransparency)
        Me.gbTransparancy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTransparancy.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbTransparancy.Location = New System.Drawing.Point(52, 32)
        Me.gbTransparancy.Name = "gbTransparancy"
        Me.gbTransparancy.Size = New System.Drawing.Size(191, 36)
        Me.gbTransparancy.TabIndex = 26
        Me.gbTransparancy.TabStop = False
        Me.gbTransparancy.Text = " Transparency "
        Me.ToolTip1.SetToolTip(Me.gbTransparancy, "Set transparency of Clone message")
        '
        'chkTransparent
        '
        Me.chkTransparent.AutoSize = True
        Me.chkTransparent.Checked = True
        Me.chkTransparent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransparent.Location = New System.Drawing.Point(103, 13)
        Me.chkTransparent.Name = "chkTransparent"
        Me.chkTransparent.Size = New System.Drawing.Size(84, 17)
        Me.chkTransparent.TabIndex = 33
        Me.chkTransparent.Text = "Background"
        Me.ToolTip1.SetToolTip(Me.chkTransparent, "Show Background")
        Me.chkTransparent.UseVisualStyleBackColor = True
        '
        'tbTransparency
        '
        Me.tbTransparency.AutoSize = False
        Me.tbTransparency.Location = New System.Drawing.Point(6, 15)
        Me.tbTransparency.Maximum = 100
        Me.tbTransparency.Minimum = 1
        Me.tbTransparency.Name = "tbTransparency"
        Me.tbTransparency.Size = New System.Drawing.Size(96, 20)
        Me.tbTransparency.TabIndex = 0
        Me.tbTransparency.TickFrequency = 10
        Me.tbTransparency.Value = 1
        '
        'tb_zoom
        '
        Me.tb_zoom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_zoom.AutoSize = False
        Me.tb_zoom.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tb_zoom.Location = New System.Drawing.Point(3, 13)
        Me.tb_zoom.Maximum = 100
        Me.tb_zoom.Minimum = -40
        Me.tb_zoom.Name = "tb_zoom"
        Me.tb_zoom.Size = New System.Drawing.Size(113, 20)
        Me.tb_zoom.TabIndex = 1
        Me.tb_zoom.TickFrequency = 10
        Me.ToolTip1.SetToolTip(Me.tb_zoom, "Zoom text")
        '
        'gbZoom
        '
        Me.gbZoom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbZoom.BackColor = System.Drawing.Color.LightSteelBlue
        Me.gbZoom.Controls.Add(Me.tb_zoom)
        Me.gbZoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbZoom.ForeColor = System.Drawing.Color.MediumBlue
        Me.gbZoom.Location = New System.Drawing.Point(254, 34)
        Me.gbZoom.Name = "gbZoom"
        Me.gbZoom.Size = New System.Drawing.Size(118, 39)
        Me.gbZoom.TabIndex = 40
        Me.gbZoom.TabStop = False
        Me.gbZoom.Text = " Zoom "
        Me.ToolTip1.SetToolTip(Me.gbZoom, "Hint - Click Rt_Mouse button to reset")
        '
        'ofd
        '
        Me.ofd.FileName = "default.rtf"
        '
        'frmBuild
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(407, 238)
        Me.Controls.Add(Me.gbZoom)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.RTF1)
        Me.Controls.Add(Me.gbClone)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBuild"
        Me.Text = "MsgBoard Cloner  by NorlaDor"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gbClone.ResumeLayout(False)
        Me.gbClone.PerformLayout()
        Me.gbTransparancy.ResumeLayout(False)
        Me.gbTransparancy.PerformLayout()
        CType(Me.tbTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_zoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbZoom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RTF1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents tsFG As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBG As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowHide As System.Windows.Forms.Button
    Friend WithEvents gbClone As System.Windows.Forms.GroupBox
    Friend WithEvents chkBorder As System.Windows.Forms.CheckBox
    Friend WithEvents chkRelative As System.Windows.Forms.CheckBox
    Friend WithEvents gbTransparancy As System.Windows.Forms.GroupBox
    Friend WithEvents tbTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents colorDlg As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents tsSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tsOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsText As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkKeepOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents gbZoom As System.Windows.Forms.GroupBox
    Friend WithEvents tb_zoom As System.Windows.Forms.TrackBar
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkTransparent As System.Windows.Forms.CheckBox

End Class
