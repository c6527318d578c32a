Partial Class frmDGR
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pControls As System.Windows.Forms.Panel
    Friend WithEvents pGarfield As System.Windows.Forms.PictureBox
    Friend WithEvents pCopy As System.Windows.Forms.Panel
    Friend WithEvents lCopyright As System.Windows.Forms.Label
    Friend WithEvents gPic As System.Windows.Forms.PictureBox
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents gCal As System.Windows.Forms.DateTimePicker
    Friend WithEvents cNext As System.Windows.Forms.Button
    Friend WithEvents cPreview As System.Windows.Forms.Button
    Friend WithEvents cExit As System.Windows.Forms.Button
    Friend WithEvents cAbout As System.Windows.Forms.Button
    Friend WithEvents cRead As System.Windows.Forms.Button
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mNext As System.Windows.Forms.MenuItem
    Friend WithEvents mRead As System.Windows.Forms.MenuItem
    Friend WithEvents mAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDGR))
        Me.pGarfield = New System.Windows.Forms.PictureBox
        Me.pControls = New System.Windows.Forms.Panel
        Me.gb1 = New System.Windows.Forms.GroupBox
        Me.cNext = New System.Windows.Forms.Button
        Me.cPreview = New System.Windows.Forms.Button
        Me.cExit = New System.Windows.Forms.Button
        Me.cAbout = New System.Windows.Forms.Button
        Me.cRead = New System.Windows.Forms.Button
        Me.gCal = New System.Windows.Forms.DateTimePicker
        Me.pCopy = New System.Windows.Forms.Panel
        Me.lCopyright = New System.Windows.Forms.Label
        Me.gPic = New System.Windows.Forms.PictureBox
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MenuItem = New System.Windows.Forms.MenuItem
        Me.mPreview = New System.Windows.Forms.MenuItem
        Me.mNext = New System.Windows.Forms.MenuItem
        Me.mRead = New System.Windows.Forms.MenuItem
        Me.mAbout = New System.Windows.Forms.MenuItem
        Me.mExit = New System.Windows.Forms.MenuItem
        Me.pControls.SuspendLayout()
        Me.gb1.SuspendLayout()
        Me.pCopy.SuspendLayout()
        Me.SuspendLayout()
        '
        'pGarfield
        '
        Me.pGarfield.BackColor = System.Drawing.Color.Transparent
        Me.pGarfield.Location = New System.Drawing.Point(2, 34)
        Me.pGarfield.Name = "pGarfield"
        Me.pGarfield.Size = New System.Drawing.Size(600, 179)
        Me.pGarfield.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pGarfield.TabIndex = 9
        Me.pGarfield.TabStop = False
        '
        'pControls
        '
        Me.pControls.BackColor = System.Drawing.Color.Transparent
        Me.pControls.Controls.Add(Me.gb1)
        Me.pControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.pControls.Location = New System.Drawing.Point(0, 0)
        Me.pControls.Name = "pControls"
        Me.pControls.Size = New System.Drawing.Size(602, 32)
        Me.pControls.TabIndex = 11
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.cNext)
        Me.gb1.Controls.Add(Me.cPreview)
        Me.gb1.Controls.Add(Me.cExit)
        Me.gb1.Controls.Add(Me.cAbout)
        Me.gb1.Controls.Add(Me.cRead)
        Me.gb1.Controls.Add(Me.gCal)
        Me.gb1.Location = New System.Drawing.Point(2, -3)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(598, 35)
        Me.gb1.TabIndex = 6
        Me.gb1.TabStop = False
        '
        'cNext
        '
        Me.cNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cNext.Location = New System.Drawing.Point(312, 9)
        Me.cNext.Name = "cNext"
        Me.cNext.Size = New System.Drawing.Size(64, 21)
        Me.cNext.TabIndex = 9
        Me.cNext.TabStop = False
        Me.cNext.Text = "Next"
        '
        'cPreview
        '
        Me.cPreview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cPreview.Location = New System.Drawing.Point(240, 9)
        Me.cPreview.Name = "cPreview"
        Me.cPreview.Size = New System.Drawing.Size(64, 21)
        Me.cPreview.TabIndex = 8
        Me.cPreview.TabStop = False
        Me.cPreview.Text = "Preview"
        '
        'cExit
        '
        Me.cExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cExit.Location = New System.Drawing.Point(528, 9)
        Me.cExit.Name = "cExit"
        Me.cExit.Size = New System.Drawing.Size(64, 21)
        Me.cExit.TabIndex = 11
        Me.cExit.TabStop = False
        Me.cExit.Text = "Exit"
        '
        'cAbout
        '
        Me.cAbout.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cAbout.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cAbout.Location = New System.Drawing.Point(456, 9)
        Me.cAbout.Name = "cAbout"
        Me.cAbout.Size = New System.Drawing.Size(64, 21)
        Me.cAbout.TabIndex = 10
        Me.cAbout.TabStop = False
        Me.cAbout.Text = "About"
        '
        'cRead
        '
        Me.cRead.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cRead.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cRead.Location = New System.Drawing.Point(384, 9)
        Me.cRead.Name = "cRead"
        Me.cRead.Size = New System.Drawing.Size(64, 21)
        Me.cRead.TabIndex = 7
        Me.cRead.TabStop = False
        Me.cRead.Text = "Read"
        '
        'gCal
        '
        Me.gCal.CalendarFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte), True)
        Me.gCal.CalendarForeColor = System.Drawing.SystemColors.WindowText
        Me.gCal.CalendarMonthBackground = System.Drawing.SystemColors.Window
        Me.gCal.CalendarTitleBackColor = System.Drawing.SystemColors.WindowText
        Me.gCal.CalendarTitleForeColor = System.Drawing.SystemColors.HighlightText
        Me.gCal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gCal.CustomFormat = ""
        Me.gCal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gCal.Location = New System.Drawing.Point(4, 9)
        Me.gCal.MaxDate = New Date(2100, 1, 1, 0, 0, 0, 0)
        Me.gCal.MinDate = New Date(1978, 6, 19, 0, 0, 0, 0)
        Me.gCal.Name = "gCal"
        Me.gCal.Size = New System.Drawing.Size(229, 21)
        Me.gCal.TabIndex = 6
        Me.gCal.TabStop = False
        Me.gCal.Value = New Date(2004, 9, 2, 0, 0, 0, 0)
        '
        'pCopy
        '
        Me.pCopy.BackColor = System.Drawing.Color.Transparent
        Me.pCopy.Controls.Add(Me.lCopyright)
        Me.pCopy.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pCopy.Location = New System.Drawing.Point(0, 221)
        Me.pCopy.Name = "pCopy"
        Me.pCopy.Size = New System.Drawing.Size(602, 16)
        Me.pCopy.TabIndex = 12
        '
        'lCopyright
        '
        Me.lCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lCopyright.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lCopyright.Location = New System.Drawing.Point(0, 0)
        Me.lCopyright.Name = "lCopyright"
        Me.lCopyright.Size = New System.Drawing.Size(600, 16)
        Me.lCopyright.TabIndex = 0
        Me.lCopyright.Text = "Copyright © 2004 - 2005 Daily Garfield Reader by ZalneVio, Garfield Comics by Ji" & _
        "m Davis"
        Me.lCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gPic
        '
        Me.gPic.BackColor = System.Drawing.Color.Transparent
        Me.gPic.Image = CType(resources.GetObject("gPic.Image"), System.Drawing.Image)
        Me.gPic.Location = New System.Drawing.Point(241, 72)
        Me.gPic.Name = "gPic"
        Me.gPic.Size = New System.Drawing.Size(120, 122)
        Me.gPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.gPic.TabIndex = 13
        Me.gPic.TabStop = False
        Me.gPic.Visible = False
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem})
        '
        'MenuItem
        '
        Me.MenuItem.Index = 0
        Me.MenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mPreview, Me.mNext, Me.mRead, Me.mAbout, Me.mExit})
        Me.MenuItem.Text = ""
        Me.MenuItem.Visible = False
        '
        'mPreview
        '
        Me.mPreview.Index = 0
        Me.mPreview.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mPreview.Text = "Preview"
        '
        'mNext
        '
        Me.mNext.Index = 1
        Me.mNext.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mNext.Text = "Next"
        '
        'mRead
        '
        Me.mRead.Index = 2
        Me.mRead.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mRead.Text = "Read"
        '
        'mAbout
        '
        Me.mAbout.Index = 3
        Me.mAbout.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mAbout.Text = "About"
        '
        'mExit
        '
        Me.mExit.Index = 4
        Me.mExit.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mExit.Text = "Exit"
        '
        'frmDGR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(602, 237)
        Me.Controls.Add(Me.gPic)
        Me.Controls.Add(Me.pCopy)
        Me.Controls.Add(Me.pControls)
        Me.Controls.Add(Me.pGarfield)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu
        Me.Name = "frmDGR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Daily Garfield Reader"
        Me.pControls.ResumeLayout(False)
        Me.gb1.ResumeLayout(False)
        Me.pCopy.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
