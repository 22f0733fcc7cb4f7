Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.lnkOpenDataDirectory = New System.Windows.Forms.LinkLabel()
        Me.lnkDonate = New System.Windows.Forms.LinkLabel()
        Me.labDisclaimer = New System.Windows.Forms.Label()
        Me.lnkCheckForUpdate = New System.Windows.Forms.LinkLabel()
        Me.lnkWebsite = New System.Windows.Forms.LinkLabel()
        Me.labDate = New System.Windows.Forms.Label()
        Me.labVersion = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.graBottom = New WakeOnLanEX.Controls.GradientPanel()
        Me.labAuthor = New System.Windows.Forms.Label()
        Me.graTop = New WakeOnLanEX.Controls.GradientPanel()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.graBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'lnkOpenDataDirectory
        '
        Me.lnkOpenDataDirectory.AutoSize = True
        Me.lnkOpenDataDirectory.BackColor = System.Drawing.Color.Transparent
        Me.lnkOpenDataDirectory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkOpenDataDirectory.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkOpenDataDirectory.Location = New System.Drawing.Point(71, 158)
        Me.lnkOpenDataDirectory.Name = "lnkOpenDataDirectory"
        Me.lnkOpenDataDirectory.Size = New System.Drawing.Size(106, 13)
        Me.lnkOpenDataDirectory.TabIndex = 28
        Me.lnkOpenDataDirectory.TabStop = True
        Me.lnkOpenDataDirectory.Text = "Open Data Directory"
        '
        'lnkDonate
        '
        Me.lnkDonate.AutoSize = True
        Me.lnkDonate.BackColor = System.Drawing.Color.Transparent
        Me.lnkDonate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkDonate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkDonate.Location = New System.Drawing.Point(71, 134)
        Me.lnkDonate.Name = "lnkDonate"
        Me.lnkDonate.Size = New System.Drawing.Size(169, 13)
        Me.lnkDonate.TabIndex = 0
        Me.lnkDonate.TabStop = True
        Me.lnkDonate.Text = "Like WoLEX? Click here to donate!"
        '
        'labDisclaimer
        '
        Me.labDisclaimer.BackColor = System.Drawing.Color.Transparent
        Me.labDisclaimer.Location = New System.Drawing.Point(48, 69)
        Me.labDisclaimer.Name = "labDisclaimer"
        Me.labDisclaimer.Size = New System.Drawing.Size(343, 63)
        Me.labDisclaimer.TabIndex = 26
        Me.labDisclaimer.Text = resources.GetString("labDisclaimer.Text")
        '
        'lnkCheckForUpdate
        '
        Me.lnkCheckForUpdate.AutoSize = True
        Me.lnkCheckForUpdate.BackColor = System.Drawing.Color.Transparent
        Me.lnkCheckForUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkCheckForUpdate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkCheckForUpdate.Location = New System.Drawing.Point(277, 158)
        Me.lnkCheckForUpdate.Name = "lnkCheckForUpdate"
        Me.lnkCheckForUpdate.Size = New System.Drawing.Size(91, 13)
        Me.lnkCheckForUpdate.TabIndex = 2
        Me.lnkCheckForUpdate.TabStop = True
        Me.lnkCheckForUpdate.Text = "Check for Update"
        '
        'lnkWebsite
        '
        Me.lnkWebsite.AutoSize = True
        Me.lnkWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lnkWebsite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkWebsite.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkWebsite.Location = New System.Drawing.Point(277, 134)
        Me.lnkWebsite.Name = "lnkWebsite"
        Me.lnkWebsite.Size = New System.Drawing.Size(111, 13)
        Me.lnkWebsite.TabIndex = 1
        Me.lnkWebsite.TabStop = True
        Me.lnkWebsite.Text = "www.author-site.example"
        '
        'labDate
        '
        Me.labDate.AutoSize = True
        Me.labDate.BackColor = System.Drawing.Color.Transparent
        Me.labDate.Location = New System.Drawing.Point(48, 48)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(106, 13)
        Me.labDate.TabIndex = 23
        Me.labDate.Text = "26th January, 2010."
        '
        'labVersion
        '
        Me.labVersion.BackColor = System.Drawing.Color.Transparent
        Me.labVersion.Location = New System.Drawing.Point(277, 48)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(111, 14)
        Me.labVersion.TabIndex = 22
        Me.labVersion.Text = "v2.00"
        Me.labVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.earth2
        Me.PictureBox2.Location = New System.Drawing.Point(257, 133)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 32
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.heart
        Me.PictureBox1.Location = New System.Drawing.Point(51, 133)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.folder
        Me.PictureBox3.Location = New System.Drawing.Point(51, 158)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 33
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.refresh
        Me.PictureBox4.Location = New System.Drawing.Point(257, 158)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 34
        Me.PictureBox4.TabStop = False
        '
        'graBottom
        '
        Me.graBottom.Body = ""
        Me.graBottom.BorderColor = System.Drawing.Color.Black
        Me.graBottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Controls.Add(Me.labAuthor)
        Me.graBottom.DisplayBottomBorder = False
        Me.graBottom.DisplayTopBorder = False
        Me.graBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.graBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBottom.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.graBottom.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.graBottom.Image = Nothing
        Me.graBottom.ImageOffsetX = 14
        Me.graBottom.ImageOffsetY = 11
        Me.graBottom.LeftColor = System.Drawing.Color.White
        Me.graBottom.Location = New System.Drawing.Point(0, 188)
        Me.graBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graBottom.Name = "graBottom"
        Me.graBottom.RightColor = System.Drawing.Color.PowderBlue
        Me.graBottom.Size = New System.Drawing.Size(404, 38)
        Me.graBottom.TabIndex = 30
        Me.graBottom.Text3D = False
        Me.graBottom.TextColor = System.Drawing.Color.Black
        Me.graBottom.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.graBottom.TextString = ""
        Me.graBottom.Title = ""
        Me.graBottom.TitleBodyOffsetX = 74
        Me.graBottom.TitleBodyOffsetY = 10
        Me.graBottom.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.graBottom.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'labAuthor
        '
        Me.labAuthor.AutoSize = True
        Me.labAuthor.BackColor = System.Drawing.Color.Transparent
        Me.labAuthor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAuthor.Location = New System.Drawing.Point(321, 13)
        Me.labAuthor.Name = "labAuthor"
        Me.labAuthor.Size = New System.Drawing.Size(71, 13)
        Me.labAuthor.TabIndex = 27
        Me.labAuthor.Text = "Jane Doe"
        '
        'graTop
        '
        Me.graTop.Body = ""
        Me.graTop.BorderColor = System.Drawing.Color.Black
        Me.graTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graTop.DisplayBottomBorder = False
        Me.graTop.DisplayTopBorder = False
        Me.graTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.graTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graTop.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.graTop.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.graTop.Image = My.Resources.Resources.earth_new
        Me.graTop.ImageOffsetX = 10
        Me.graTop.ImageOffsetY = 10
        Me.graTop.LeftColor = System.Drawing.Color.Thistle
        Me.graTop.Location = New System.Drawing.Point(0, 0)
        Me.graTop.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graTop.Name = "graTop"
        Me.graTop.RightColor = System.Drawing.Color.White
        Me.graTop.Size = New System.Drawing.Size(404, 45)
        Me.graTop.TabIndex = 29
        Me.graTop.Text3D = False
        Me.graTop.TextColor = System.Drawing.Color.Black
        Me.graTop.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.graTop.TextString = ""
        Me.graTop.Title = "Wake On LAN Ex (WoLEX)"
        Me.graTop.TitleBodyOffsetX = 48
        Me.graTop.TitleBodyOffsetY = 16
        Me.graTop.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.graTop.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(404, 226)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.graTop)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lnkCheckForUpdate)
        Me.Controls.Add(Me.labDate)
        Me.Controls.Add(Me.labVersion)
        Me.Controls.Add(Me.lnkWebsite)
        Me.Controls.Add(Me.lnkOpenDataDirectory)
        Me.Controls.Add(Me.lnkDonate)
        Me.Controls.Add(Me.labDisclaimer)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.graBottom.ResumeLayout(False)
        Me.graBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labAuthor As System.Windows.Forms.Label
    Friend WithEvents labDisclaimer As System.Windows.Forms.Label
    Friend WithEvents lnkCheckForUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents labDate As System.Windows.Forms.Label
    Friend WithEvents labVersion As System.Windows.Forms.Label
    Friend WithEvents lnkDonate As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkOpenDataDirectory As System.Windows.Forms.LinkLabel
    Friend WithEvents graTop As WakeOnLanEX.Controls.GradientPanel
    Friend WithEvents graBottom As WakeOnLanEX.Controls.GradientPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
End Class
End Namespace
