<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GUI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GUI))
        Me.SB = New System.Windows.Forms.StatusStrip
        Me.tsFileName = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsFileSize = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsFileX = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsSSBon = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsSSBoff = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsPB = New System.Windows.Forms.ToolStripProgressBar
        Me.TM = New System.Windows.Forms.Timer(Me.components)
        Me.pCS = New System.Windows.Forms.PictureBox
        Me.MC = New System.Windows.Forms.DateTimePicker
        Me.TS = New System.Windows.Forms.ToolStrip
        Me.tsL1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsBack = New System.Windows.Forms.ToolStripButton
        Me.tsToday = New System.Windows.Forms.ToolStripButton
        Me.tsNext = New System.Windows.Forms.ToolStripButton
        Me.tsL2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsCB = New System.Windows.Forms.ToolStripComboBox
        Me.tsL3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsL4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsL5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSlideShow = New System.Windows.Forms.ToolStripSplitButton
        Me.tsSSback = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSSnext = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSSL1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSSon = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSSoff = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSSL2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsInt = New System.Windows.Forms.ToolStripTextBox
        Me.tsHelp = New System.Windows.Forms.ToolStripSplitButton
        Me.tsAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsForum = New System.Windows.Forms.ToolStripMenuItem
        Me.tsWebSite = New System.Windows.Forms.ToolStripMenuItem
        Me.tsProxy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsDonate = New System.Windows.Forms.ToolStripMenuItem
        Me.MM = New System.Windows.Forms.MenuStrip
        Me.ContextMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mmSlideShow = New System.Windows.Forms.ToolStripMenuItem
        Me.mmBack = New System.Windows.Forms.ToolStripMenuItem
        Me.mmNext = New System.Windows.Forms.ToolStripMenuItem
        Me.mmToday = New System.Windows.Forms.ToolStripMenuItem
        Me.mmCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tmPB = New System.Windows.Forms.Timer(Me.components)
        Me.SB.SuspendLayout()
        CType(Me.pCS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TS.SuspendLayout()
        Me.MM.SuspendLayout()
        Me.SuspendLayout()
        '
        'SB
        '
        Me.SB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsFileName, Me.tsFileSize, Me.tsFileX, Me.tsSSBon, Me.tsSSBoff, Me.tsPB})
        Me.SB.Location = New System.Drawing.Point(0, 214)
        Me.SB.Name = "SB"
        Me.SB.ShowItemToolTips = True
        Me.SB.Size = New System.Drawing.Size(570, 22)
        Me.SB.TabIndex = 1
        '
        'tsFileName
        '
        Me.tsFileName.Image = CType(resources.GetObject("tsFileName.Image"), System.Drawing.Image)
        Me.tsFileName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsFileName.Name = "tsFileName"
        Me.tsFileName.Size = New System.Drawing.Size(401, 17)
        Me.tsFileName.Spring = True
        '
        'tsFileSize
        '
        Me.tsFileSize.Image = CType(resources.GetObject("tsFileSize.Image"), System.Drawing.Image)
        Me.tsFileSize.Name = "tsFileSize"
        Me.tsFileSize.Size = New System.Drawing.Size(16, 17)
        '
        'tsFileX
        '
        Me.tsFileX.Image = CType(resources.GetObject("tsFileX.Image"), System.Drawing.Image)
        Me.tsFileX.Name = "tsFileX"
        Me.tsFileX.Size = New System.Drawing.Size(16, 17)
        '
        'tsSSBon
        '
        Me.tsSSBon.AutoSize = False
        Me.tsSSBon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSSBon.Image = CType(resources.GetObject("tsSSBon.Image"), System.Drawing.Image)
        Me.tsSSBon.Name = "tsSSBon"
        Me.tsSSBon.Size = New System.Drawing.Size(20, 17)
        Me.tsSSBon.ToolTipText = "Slide Show : OFF"
        '
        'tsSSBoff
        '
        Me.tsSSBoff.AutoSize = False
        Me.tsSSBoff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSSBoff.Image = CType(resources.GetObject("tsSSBoff.Image"), System.Drawing.Image)
        Me.tsSSBoff.Name = "tsSSBoff"
        Me.tsSSBoff.Size = New System.Drawing.Size(20, 17)
        Me.tsSSBoff.ToolTipText = "Slide Show : ON"
        Me.tsSSBoff.Visible = False
        '
        'tsPB
        '
        Me.tsPB.Name = "tsPB"
        Me.tsPB.Size = New System.Drawing.Size(100, 16)
        '
        'TM
        '
        Me.TM.Interval = 100000
        '
        'pCS
        '
        Me.pCS.BackColor = System.Drawing.Color.Transparent
        Me.pCS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCS.ErrorImage = CType(resources.GetObject("pCS.ErrorImage"), System.Drawing.Image)
        Me.pCS.Location = New System.Drawing.Point(0, 25)
        Me.pCS.Name = "pCS"
        Me.pCS.Size = New System.Drawing.Size(570, 189)
        Me.pCS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pCS.TabIndex = 7
        Me.pCS.TabStop = False
        '
        'MC
        '
        Me.MC.CalendarMonthBackground = System.Drawing.Color.White
        Me.MC.CustomFormat = "MMMM dd, yyyy"
        Me.MC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.MC.Location = New System.Drawing.Point(306, 2)
        Me.MC.Name = "MC"
        Me.MC.Size = New System.Drawing.Size(130, 20)
        Me.MC.TabIndex = 9
        '
        'TS
        '
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsL1, Me.tsBack, Me.tsToday, Me.tsNext, Me.tsL2, Me.tsCB, Me.tsL3, Me.tsL4, Me.tsL5, Me.tsSlideShow, Me.tsHelp})
        Me.TS.Location = New System.Drawing.Point(0, 0)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(570, 25)
        Me.TS.TabIndex = 12
        '
        'tsL1
        '
        Me.tsL1.AutoSize = False
        Me.tsL1.ForeColor = System.Drawing.SystemColors.Control
        Me.tsL1.Name = "tsL1"
        Me.tsL1.Size = New System.Drawing.Size(20, 25)
        '
        'tsBack
        '
        Me.tsBack.Image = CType(resources.GetObject("tsBack.Image"), System.Drawing.Image)
        Me.tsBack.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tsBack.Name = "tsBack"
        Me.tsBack.Size = New System.Drawing.Size(49, 22)
        Me.tsBack.Text = "Back"
        Me.tsBack.ToolTipText = "Back to Comics"
        '
        'tsToday
        '
        Me.tsToday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsToday.Image = CType(resources.GetObject("tsToday.Image"), System.Drawing.Image)
        Me.tsToday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsToday.Name = "tsToday"
        Me.tsToday.Size = New System.Drawing.Size(23, 22)
        Me.tsToday.Text = "Today"
        Me.tsToday.ToolTipText = "Todays Comics"
        '
        'tsNext
        '
        Me.tsNext.Image = CType(resources.GetObject("tsNext.Image"), System.Drawing.Image)
        Me.tsNext.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tsNext.Name = "tsNext"
        Me.tsNext.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tsNext.Size = New System.Drawing.Size(50, 22)
        Me.tsNext.Text = "Next"
        Me.tsNext.ToolTipText = "Next Comics"
        '
        'tsL2
        '
        Me.tsL2.AutoSize = False
        Me.tsL2.ForeColor = System.Drawing.SystemColors.Control
        Me.tsL2.Name = "tsL2"
        Me.tsL2.Size = New System.Drawing.Size(20, 25)
        '
        'tsCB
        '
        Me.tsCB.BackColor = System.Drawing.Color.White
        Me.tsCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsCB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.tsCB.Name = "tsCB"
        Me.tsCB.Size = New System.Drawing.Size(121, 25)
        '
        'tsL3
        '
        Me.tsL3.AutoSize = False
        Me.tsL3.ForeColor = System.Drawing.SystemColors.Control
        Me.tsL3.Name = "tsL3"
        Me.tsL3.Size = New System.Drawing.Size(20, 25)
        '
        'tsL4
        '
        Me.tsL4.AutoSize = False
        Me.tsL4.ForeColor = System.Drawing.SystemColors.Control
        Me.tsL4.Name = "tsL4"
        Me.tsL4.Size = New System.Drawing.Size(130, 25)
        '
        'tsL5
        '
        Me.tsL5.AutoSize = False
        Me.tsL5.ForeColor = System.Drawing.SystemColors.Control
        Me.tsL5.Name = "tsL5"
        Me.tsL5.Size = New System.Drawing.Size(20, 25)
        '
        'tsSlideShow
        '
        Me.tsSlideShow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSlideShow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSSback, Me.tsSSnext, Me.tsSSL1, Me.tsSSon, Me.tsSSoff, Me.tsSSL2, Me.tsInt})
        Me.tsSlideShow.Image = CType(resources.GetObject("tsSlideShow.Image"), System.Drawing.Image)
        Me.tsSlideShow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSlideShow.Name = "tsSlideShow"
        Me.tsSlideShow.Size = New System.Drawing.Size(32, 22)
        '
        'tsSSback
        '
        Me.tsSSback.Checked = True
        Me.tsSSback.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsSSback.Image = CType(resources.GetObject("tsSSback.Image"), System.Drawing.Image)
        Me.tsSSback.Name = "tsSSback"
        Me.tsSSback.Size = New System.Drawing.Size(160, 22)
        Me.tsSSback.Text = "Back"
        '
        'tsSSnext
        '
        Me.tsSSnext.Image = CType(resources.GetObject("tsSSnext.Image"), System.Drawing.Image)
        Me.tsSSnext.Name = "tsSSnext"
        Me.tsSSnext.Size = New System.Drawing.Size(160, 22)
        Me.tsSSnext.Text = "Next"
        '
        'tsSSL1
        '
        Me.tsSSL1.Name = "tsSSL1"
        Me.tsSSL1.Size = New System.Drawing.Size(157, 6)
        '
        'tsSSon
        '
        Me.tsSSon.Image = CType(resources.GetObject("tsSSon.Image"), System.Drawing.Image)
        Me.tsSSon.Name = "tsSSon"
        Me.tsSSon.Size = New System.Drawing.Size(160, 22)
        Me.tsSSon.Text = "Slide Show"
        '
        'tsSSoff
        '
        Me.tsSSoff.Image = CType(resources.GetObject("tsSSoff.Image"), System.Drawing.Image)
        Me.tsSSoff.Name = "tsSSoff"
        Me.tsSSoff.Size = New System.Drawing.Size(160, 22)
        Me.tsSSoff.Text = "Slide Show"
        Me.tsSSoff.Visible = False
        '
        'tsSSL2
        '
        Me.tsSSL2.Name = "tsSSL2"
        Me.tsSSL2.Size = New System.Drawing.Size(157, 6)
        '
        'tsInt
        '
        Me.tsInt.MaxLength = 5
        Me.tsInt.Name = "tsInt"
        Me.tsInt.Size = New System.Drawing.Size(100, 21)
        Me.tsInt.Text = "10000"
        '
        'tsHelp
        '
        Me.tsHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsAbout, Me.tsmHelp, Me.tsDonate})
        Me.tsHelp.Image = CType(resources.GetObject("tsHelp.Image"), System.Drawing.Image)
        Me.tsHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsHelp.Name = "tsHelp"
        Me.tsHelp.Size = New System.Drawing.Size(32, 22)
        Me.tsHelp.Text = "Help"
        Me.tsHelp.ToolTipText = "Help"
        '
        'tsAbout
        '
        Me.tsAbout.Image = CType(resources.GetObject("tsAbout.Image"), System.Drawing.Image)
        Me.tsAbout.Name = "tsAbout"
        Me.tsAbout.Size = New System.Drawing.Size(146, 22)
        Me.tsAbout.Text = "About ComiX"
        '
        'tsmHelp
        '
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsForum, Me.tsWebSite, Me.tsProxy})
        Me.tsmHelp.Image = CType(resources.GetObject("tsmHelp.Image"), System.Drawing.Image)
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(146, 22)
        Me.tsmHelp.Text = "Help"
        '
        'tsForum
        '
        Me.tsForum.Image = CType(resources.GetObject("tsForum.Image"), System.Drawing.Image)
        Me.tsForum.Name = "tsForum"
        Me.tsForum.Size = New System.Drawing.Size(128, 22)
        Me.tsForum.Text = "Forum"
        '
        'tsWebSite
        '
        Me.tsWebSite.Image = CType(resources.GetObject("tsWebSite.Image"), System.Drawing.Image)
        Me.tsWebSite.Name = "tsWebSite"
        Me.tsWebSite.Size = New System.Drawing.Size(128, 22)
        Me.tsWebSite.Text = "Web Site"
        '
        'tsProxy
        '
        Me.tsProxy.Image = CType(resources.GetObject("tsProxy.Image"), System.Drawing.Image)
        Me.tsProxy.Name = "tsProxy"
        Me.tsProxy.Size = New System.Drawing.Size(128, 22)
        Me.tsProxy.Text = "Proxy"
        '
        'tsDonate
        '
        Me.tsDonate.Image = CType(resources.GetObject("tsDonate.Image"), System.Drawing.Image)
        Me.tsDonate.Name = "tsDonate"
        Me.tsDonate.Size = New System.Drawing.Size(146, 22)
        Me.tsDonate.Text = "Donation"
        Me.tsDonate.ToolTipText = "Donation"
        '
        'MM
        '
        Me.MM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuToolStripMenuItem})
        Me.MM.Location = New System.Drawing.Point(0, 0)
        Me.MM.Name = "MM"
        Me.MM.Size = New System.Drawing.Size(555, 24)
        Me.MM.TabIndex = 13
        Me.MM.Text = "MenuStrip1"
        Me.MM.Visible = False
        '
        'ContextMenuToolStripMenuItem
        '
        Me.ContextMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mmSlideShow, Me.mmBack, Me.mmNext, Me.mmToday, Me.mmCopy})
        Me.ContextMenuToolStripMenuItem.Name = "ContextMenuToolStripMenuItem"
        Me.ContextMenuToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.ContextMenuToolStripMenuItem.Text = "ContextMenu"
        '
        'mmSlideShow
        '
        Me.mmSlideShow.Name = "mmSlideShow"
        Me.mmSlideShow.Size = New System.Drawing.Size(136, 22)
        Me.mmSlideShow.Text = "Slide Show"
        '
        'mmBack
        '
        Me.mmBack.Name = "mmBack"
        Me.mmBack.Size = New System.Drawing.Size(136, 22)
        Me.mmBack.Text = "Back"
        '
        'mmNext
        '
        Me.mmNext.Name = "mmNext"
        Me.mmNext.Size = New System.Drawing.Size(136, 22)
        Me.mmNext.Text = "Next"
        '
        'mmToday
        '
        Me.mmToday.Name = "mmToday"
        Me.mmToday.Size = New System.Drawing.Size(136, 22)
        Me.mmToday.Text = "Today"
        '
        'mmCopy
        '
        Me.mmCopy.Name = "mmCopy"
        Me.mmCopy.Size = New System.Drawing.Size(136, 22)
        Me.mmCopy.Text = "Copy"
        '
        'tmPB
        '
        Me.tmPB.Interval = 1000
        '
        'GUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(570, 236)
        Me.Controls.Add(Me.pCS)
        Me.Controls.Add(Me.MC)
        Me.Controls.Add(Me.TS)
        Me.Controls.Add(Me.SB)
        Me.Controls.Add(Me.MM)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MM
        Me.Name = "GUI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ComiX"
        Me.SB.ResumeLayout(False)
        Me.SB.PerformLayout()
        CType(Me.pCS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.MM.ResumeLayout(False)
        Me.MM.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SB As System.Windows.Forms.StatusStrip
    Friend WithEvents tsFileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsFileSize As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsFileX As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TM As System.Windows.Forms.Timer
    Friend WithEvents pCS As System.Windows.Forms.PictureBox
    Friend WithEvents MC As System.Windows.Forms.DateTimePicker
    Friend WithEvents TS As System.Windows.Forms.ToolStrip
    Friend WithEvents tsBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsL1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsCB As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsL2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsL3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsL4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsL5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MM As System.Windows.Forms.MenuStrip
    Friend WithEvents ContextMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mmSlideShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSSBon As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsSSBoff As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsSlideShow As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsSSL1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSSon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSSoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsInt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsSSL2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsToday As System.Windows.Forms.ToolStripButton
    Friend WithEvents mmBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mmNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mmToday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsPB As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tmPB As System.Windows.Forms.Timer
    Friend WithEvents tsSSback As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSSnext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mmCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHelp As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsDonate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsProxy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsForum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsWebSite As System.Windows.Forms.ToolStripMenuItem

End Class
