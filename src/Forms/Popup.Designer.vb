Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Popup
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Popup))
		Me.tmrCloseWindow = New System.Windows.Forms.Timer(Me.components)
		Me.tmrFade = New System.Windows.Forms.Timer(Me.components)
		Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
		Me.panelBkg = New WakeOnLanEX.Controls.GradientPanel
		Me.SuspendLayout()
		'
		'tmrCloseWindow
		'
		Me.tmrCloseWindow.Interval = 5000
		'
		'tmrFade
		'
		Me.tmrFade.Interval = 25
		'
		'imlImages
		'
		Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
		Me.imlImages.Images.SetKeyName(0, "state_offline")
		Me.imlImages.Images.SetKeyName(1, "state_online")
		Me.imlImages.Images.SetKeyName(2, "state_unknown")
		Me.imlImages.Images.SetKeyName(3, "state_error")
		Me.imlImages.Images.SetKeyName(4, "state_fatalerror")
		'
		'panelBkg
		'
		Me.panelBkg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.panelBkg.Body = ""
		Me.panelBkg.BorderColor = System.Drawing.Color.Black
		Me.panelBkg.BorderHighlight = System.Drawing.SystemColors.ControlDark
		Me.panelBkg.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
		Me.panelBkg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.panelBkg.DisplayBottomBorder = False
		Me.panelBkg.DisplayTopBorder = False
		Me.panelBkg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.panelBkg.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.panelBkg.HighlightAlpha = 130
		Me.panelBkg.HighlightBottom = -1
		Me.panelBkg.HorizontalAlignment = System.Drawing.StringAlignment.Center
		Me.panelBkg.Image = Nothing
		Me.panelBkg.ImageOffsetX = 7
		Me.panelBkg.ImageOffsetY = 2
		Me.panelBkg.LeftColor = System.Drawing.SystemColors.ControlLight
		Me.panelBkg.Location = New System.Drawing.Point(0, 0)
		Me.panelBkg.MiddleColor = System.Drawing.SystemColors.AppWorkspace
		Me.panelBkg.Name = "panelBkg"
		Me.panelBkg.PanelStyle = WakeOnLanEX.Controls.GradientPanel.GradientStyle.Vista
		Me.panelBkg.RightColor = System.Drawing.SystemColors.ControlLight
		Me.panelBkg.Size = New System.Drawing.Size(261, 36)
		Me.panelBkg.TabIndex = 0
		Me.panelBkg.Text3D = False
		Me.panelBkg.TextColor = System.Drawing.Color.Black
		Me.panelBkg.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
		Me.panelBkg.TextString = ""
		Me.panelBkg.Title = "Your mum has come online."
		Me.panelBkg.TitleBodyOffsetX = 40
		Me.panelBkg.TitleBodyOffsetY = 9
		Me.panelBkg.TitleFont = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.panelBkg.VerticalAlignment = System.Drawing.StringAlignment.Center
		'
		'Popup
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(261, 36)
		Me.ControlBox = False
		Me.Controls.Add(Me.panelBkg)
		Me.DoubleBuffered = True
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Popup"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents panelBkg As WakeOnLanEX.Controls.GradientPanel
	Friend WithEvents tmrCloseWindow As System.Windows.Forms.Timer
	Friend WithEvents tmrFade As System.Windows.Forms.Timer
	Friend WithEvents imlImages As System.Windows.Forms.ImageList
End Class
End Namespace
