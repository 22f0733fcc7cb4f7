Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Message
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
        Me.txtRecipients = New System.Windows.Forms.TextBox
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.labRecipients = New System.Windows.Forms.Label
        Me.panelBottom = New WakeOnLanEX.Controls.GradientPanel
        Me.lnkHowDoesThisWork = New System.Windows.Forms.LinkLabel
        Me.picHowDoesThisWork = New System.Windows.Forms.PictureBox
        Me.cmdSend = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.panelTop = New WakeOnLanEX.Controls.GradientPanel
        Me.panelBottom.SuspendLayout()
        CType(Me.picHowDoesThisWork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRecipients
        '
        Me.txtRecipients.Location = New System.Drawing.Point(69, 55)
        Me.txtRecipients.Name = "txtRecipients"
        Me.txtRecipients.ReadOnly = True
        Me.txtRecipients.Size = New System.Drawing.Size(380, 21)
        Me.txtRecipients.TabIndex = 3
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(6, 82)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(443, 143)
        Me.txtMessage.TabIndex = 0
        '
        'labRecipients
        '
        Me.labRecipients.AutoSize = True
        Me.labRecipients.Location = New System.Drawing.Point(6, 58)
        Me.labRecipients.Name = "labRecipients"
        Me.labRecipients.Size = New System.Drawing.Size(56, 13)
        Me.labRecipients.TabIndex = 5
        Me.labRecipients.Text = "Recipients"
        '
        'panelBottom
        '
        Me.panelBottom.Body = ""
        Me.panelBottom.BorderColor = System.Drawing.Color.Black
        Me.panelBottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.panelBottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.panelBottom.Controls.Add(Me.lnkHowDoesThisWork)
        Me.panelBottom.Controls.Add(Me.picHowDoesThisWork)
        Me.panelBottom.Controls.Add(Me.cmdSend)
        Me.panelBottom.Controls.Add(Me.cmdCancel)
        Me.panelBottom.DisplayBottomBorder = False
        Me.panelBottom.DisplayTopBorder = True
        Me.panelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelBottom.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.panelBottom.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.panelBottom.Image = Nothing
        Me.panelBottom.ImageOffsetX = 14
        Me.panelBottom.ImageOffsetY = 11
        Me.panelBottom.LeftColor = System.Drawing.SystemColors.Control
        Me.panelBottom.Location = New System.Drawing.Point(0, 231)
        Me.panelBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.panelBottom.Name = "panelBottom"
        Me.panelBottom.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.panelBottom.Size = New System.Drawing.Size(455, 37)
        Me.panelBottom.TabIndex = 2
        Me.panelBottom.Text3D = False
        Me.panelBottom.TextColor = System.Drawing.Color.Black
        Me.panelBottom.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.panelBottom.TextString = ""
        Me.panelBottom.Title = ""
        Me.panelBottom.TitleBodyOffsetX = 74
        Me.panelBottom.TitleBodyOffsetY = 10
        Me.panelBottom.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panelBottom.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'lnkHowDoesThisWork
        '
        Me.lnkHowDoesThisWork.AutoSize = True
        Me.lnkHowDoesThisWork.BackColor = System.Drawing.Color.Transparent
        Me.lnkHowDoesThisWork.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkHowDoesThisWork.Location = New System.Drawing.Point(26, 12)
        Me.lnkHowDoesThisWork.Name = "lnkHowDoesThisWork"
        Me.lnkHowDoesThisWork.Size = New System.Drawing.Size(105, 13)
        Me.lnkHowDoesThisWork.TabIndex = 3
        Me.lnkHowDoesThisWork.TabStop = True
        Me.lnkHowDoesThisWork.Text = "How does this work?"
        '
        'picHowDoesThisWork
        '
        Me.picHowDoesThisWork.BackColor = System.Drawing.Color.Transparent
        Me.picHowDoesThisWork.Image = My.Resources.Resources.question_and_answer
        Me.picHowDoesThisWork.Location = New System.Drawing.Point(6, 12)
        Me.picHowDoesThisWork.Name = "picHowDoesThisWork"
        Me.picHowDoesThisWork.Size = New System.Drawing.Size(16, 16)
        Me.picHowDoesThisWork.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHowDoesThisWork.TabIndex = 2
        Me.picHowDoesThisWork.TabStop = False
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.Enabled = False
        Me.cmdSend.Location = New System.Drawing.Point(296, 7)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(75, 23)
        Me.cmdSend.TabIndex = 0
        Me.cmdSend.Text = "Send"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(374, 7)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'panelTop
        '
        Me.panelTop.Body = "Send a message to a computer running the Messenger Windows service."
        Me.panelTop.BorderColor = System.Drawing.Color.Black
        Me.panelTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.panelTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.panelTop.DisplayBottomBorder = True
        Me.panelTop.DisplayTopBorder = False
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelTop.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.panelTop.HighlightAlpha = CType(225, Byte)
        Me.panelTop.HighlightBottom = CType(5, Byte)
        Me.panelTop.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.panelTop.Image = My.Resources.Resources.message
        Me.panelTop.ImageOffsetX = 14
        Me.panelTop.ImageOffsetY = 10
        Me.panelTop.LeftColor = System.Drawing.SystemColors.Control
        Me.panelTop.Location = New System.Drawing.Point(0, 0)
        Me.panelTop.MiddleColor = System.Drawing.SystemColors.ControlDark
        Me.panelTop.Name = "panelTop"
        Me.panelTop.PanelStyle = WakeOnLanEX.Controls.GradientPanel.GradientStyle.Vista
        Me.panelTop.RightColor = System.Drawing.SystemColors.Control
        Me.panelTop.Size = New System.Drawing.Size(455, 49)
        Me.panelTop.TabIndex = 0
        Me.panelTop.Text3D = False
        Me.panelTop.TextColor = System.Drawing.Color.Black
        Me.panelTop.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.panelTop.TextString = ""
        Me.panelTop.Title = "Send Message"
        Me.panelTop.TitleBodyOffsetX = 56
        Me.panelTop.TitleBodyOffsetY = 8
        Me.panelTop.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panelTop.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'Message
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(455, 268)
        Me.Controls.Add(Me.labRecipients)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.txtRecipients)
        Me.Controls.Add(Me.panelBottom)
        Me.Controls.Add(Me.panelTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Message"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Message"
        Me.panelBottom.ResumeLayout(False)
        Me.panelBottom.PerformLayout()
        CType(Me.picHowDoesThisWork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelTop As WakeOnLanEX.Controls.GradientPanel
    Friend WithEvents panelBottom As WakeOnLanEX.Controls.GradientPanel
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtRecipients As System.Windows.Forms.TextBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents labRecipients As System.Windows.Forms.Label
    Friend WithEvents lnkHowDoesThisWork As System.Windows.Forms.LinkLabel
    Friend WithEvents picHowDoesThisWork As System.Windows.Forms.PictureBox
End Class
End Namespace
