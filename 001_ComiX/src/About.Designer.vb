<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.TC = New System.Windows.Forms.TabControl
        Me.tpAbout = New System.Windows.Forms.TabPage
        Me.lbCoder = New System.Windows.Forms.Label
        Me.lbEmail = New System.Windows.Forms.Label
        Me.lbForum = New System.Windows.Forms.Label
        Me.lbSite = New System.Windows.Forms.Label
        Me.lbVer = New System.Windows.Forms.Label
        Me.lbComiX = New System.Windows.Forms.Label
        Me.pOB = New System.Windows.Forms.PictureBox
        Me.tpCredits = New System.Windows.Forms.TabPage
        Me.tbCR = New System.Windows.Forms.TextBox
        Me.tpLicense = New System.Windows.Forms.TabPage
        Me.tbLC = New System.Windows.Forms.TextBox
        Me.TC.SuspendLayout()
        Me.tpAbout.SuspendLayout()
        CType(Me.pOB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpCredits.SuspendLayout()
        Me.tpLicense.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Controls.Add(Me.tpAbout)
        Me.TC.Controls.Add(Me.tpCredits)
        Me.TC.Controls.Add(Me.tpLicense)
        Me.TC.Location = New System.Drawing.Point(5, 5)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(369, 178)
        Me.TC.TabIndex = 0
        '
        'tpAbout
        '
        Me.tpAbout.Controls.Add(Me.lbCoder)
        Me.tpAbout.Controls.Add(Me.lbEmail)
        Me.tpAbout.Controls.Add(Me.lbForum)
        Me.tpAbout.Controls.Add(Me.lbSite)
        Me.tpAbout.Controls.Add(Me.lbVer)
        Me.tpAbout.Controls.Add(Me.lbComiX)
        Me.tpAbout.Controls.Add(Me.pOB)
        Me.tpAbout.Location = New System.Drawing.Point(4, 22)
        Me.tpAbout.Name = "tpAbout"
        Me.tpAbout.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAbout.Size = New System.Drawing.Size(361, 152)
        Me.tpAbout.TabIndex = 0
        Me.tpAbout.Text = "About"
        Me.tpAbout.UseVisualStyleBackColor = True
        '
        'lbCoder
        '
        Me.lbCoder.AutoSize = True
        Me.lbCoder.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCoder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbCoder.Location = New System.Drawing.Point(153, 63)
        Me.lbCoder.Name = "lbCoder"
        Me.lbCoder.Size = New System.Drawing.Size(105, 12)
        Me.lbCoder.TabIndex = 8
        Me.lbCoder.Text = "Coded by Sample Author"
        '
        'lbEmail
        '
        Me.lbEmail.AutoSize = True
        Me.lbEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbEmail.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbEmail.Location = New System.Drawing.Point(153, 84)
        Me.lbEmail.Name = "lbEmail"
        Me.lbEmail.Size = New System.Drawing.Size(129, 12)
        Me.lbEmail.TabIndex = 7
        Me.lbEmail.Text = "Email: author@site.example"
        '
        'lbForum
        '
        Me.lbForum.AutoSize = True
        Me.lbForum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbForum.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbForum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbForum.Location = New System.Drawing.Point(153, 126)
        Me.lbForum.Name = "lbForum"
        Me.lbForum.Size = New System.Drawing.Size(198, 12)
        Me.lbForum.TabIndex = 6
        Me.lbForum.Text = "Forum: http://www.site.example/forum/"
        '
        'lbSite
        '
        Me.lbSite.AutoSize = True
        Me.lbSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbSite.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSite.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbSite.Location = New System.Drawing.Point(153, 105)
        Me.lbSite.Name = "lbSite"
        Me.lbSite.Size = New System.Drawing.Size(155, 12)
        Me.lbSite.TabIndex = 5
        Me.lbSite.Text = "Site: http://www.site.example/"
        '
        'lbVer
        '
        Me.lbVer.AutoSize = True
        Me.lbVer.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbVer.Location = New System.Drawing.Point(233, 33)
        Me.lbVer.Name = "lbVer"
        Me.lbVer.Size = New System.Drawing.Size(41, 13)
        Me.lbVer.TabIndex = 4
        Me.lbVer.Text = "version"
        '
        'lbComiX
        '
        Me.lbComiX.AutoSize = True
        Me.lbComiX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbComiX.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbComiX.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbComiX.Location = New System.Drawing.Point(195, 6)
        Me.lbComiX.Name = "lbComiX"
        Me.lbComiX.Size = New System.Drawing.Size(113, 32)
        Me.lbComiX.TabIndex = 1
        Me.lbComiX.Text = "ComiX"
        '
        'pOB
        '
        Me.pOB.Image = CType(resources.GetObject("pOB.Image"), System.Drawing.Image)
        Me.pOB.Location = New System.Drawing.Point(6, 6)
        Me.pOB.Name = "pOB"
        Me.pOB.Size = New System.Drawing.Size(141, 141)
        Me.pOB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pOB.TabIndex = 0
        Me.pOB.TabStop = False
        '
        'tpCredits
        '
        Me.tpCredits.Controls.Add(Me.tbCR)
        Me.tpCredits.Location = New System.Drawing.Point(4, 22)
        Me.tpCredits.Name = "tpCredits"
        Me.tpCredits.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCredits.Size = New System.Drawing.Size(361, 152)
        Me.tpCredits.TabIndex = 1
        Me.tpCredits.Text = "Credits"
        Me.tpCredits.UseVisualStyleBackColor = True
        '
        'tbCR
        '
        Me.tbCR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCR.Location = New System.Drawing.Point(6, 6)
        Me.tbCR.Multiline = True
        Me.tbCR.Name = "tbCR"
        Me.tbCR.ReadOnly = True
        Me.tbCR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbCR.Size = New System.Drawing.Size(349, 141)
        Me.tbCR.TabIndex = 6
        Me.tbCR.Text = resources.GetString("tbCR.Text")
        '
        'tpLicense
        '
        Me.tpLicense.Controls.Add(Me.tbLC)
        Me.tpLicense.Location = New System.Drawing.Point(4, 22)
        Me.tpLicense.Name = "tpLicense"
        Me.tpLicense.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLicense.Size = New System.Drawing.Size(361, 152)
        Me.tpLicense.TabIndex = 2
        Me.tpLicense.Text = "License"
        Me.tpLicense.UseVisualStyleBackColor = True
        '
        'tbLC
        '
        Me.tbLC.Location = New System.Drawing.Point(6, 6)
        Me.tbLC.Multiline = True
        Me.tbLC.Name = "tbLC"
        Me.tbLC.ReadOnly = True
        Me.tbLC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbLC.Size = New System.Drawing.Size(349, 141)
        Me.tbLC.TabIndex = 5
        Me.tbLC.Text = resources.GetString("tbLC.Text")
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 190)
        Me.Controls.Add(Me.TC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About ComiX"
        Me.TopMost = True
        Me.TC.ResumeLayout(False)
        Me.tpAbout.ResumeLayout(False)
        Me.tpAbout.PerformLayout()
        CType(Me.pOB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpCredits.ResumeLayout(False)
        Me.tpCredits.PerformLayout()
        Me.tpLicense.ResumeLayout(False)
        Me.tpLicense.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents tpAbout As System.Windows.Forms.TabPage
    Friend WithEvents pOB As System.Windows.Forms.PictureBox
    Friend WithEvents tpCredits As System.Windows.Forms.TabPage
    Friend WithEvents tpLicense As System.Windows.Forms.TabPage
    Friend WithEvents tbLC As System.Windows.Forms.TextBox
    Friend WithEvents lbComiX As System.Windows.Forms.Label
    Friend WithEvents lbVer As System.Windows.Forms.Label
    Friend WithEvents lbEmail As System.Windows.Forms.Label
    Friend WithEvents lbForum As System.Windows.Forms.Label
    Friend WithEvents lbSite As System.Windows.Forms.Label
    Friend WithEvents lbCoder As System.Windows.Forms.Label
    Friend WithEvents tbCR As System.Windows.Forms.TextBox
End Class
