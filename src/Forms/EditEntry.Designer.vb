Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditEntry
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
        Me.prpGrid = New System.Windows.Forms.PropertyGrid
        Me.graBottom = New WakeOnLanEX.Controls.GradientPanel
        Me.panelTop = New WakeOnLanEX.Controls.GradientPanel
        Me.SuspendLayout()
        '
        'prpGrid
        '
        Me.prpGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.prpGrid.Location = New System.Drawing.Point(6, 55)
        Me.prpGrid.Name = "prpGrid"
        Me.prpGrid.Size = New System.Drawing.Size(464, 269)
        Me.prpGrid.TabIndex = 0
        Me.prpGrid.ToolbarVisible = False
        '
        'graBottom
        '
        Me.graBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.graBottom.Body = ""
        Me.graBottom.BorderColor = System.Drawing.Color.Black
        Me.graBottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Button1Text = "Cancel"
        Me.graBottom.Button2Text = "Save"
        Me.graBottom.DisplayBottomBorder = False
        Me.graBottom.DisplayTopBorder = True
        Me.graBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBottom.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.graBottom.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.graBottom.Image = Nothing
        Me.graBottom.ImageOffsetX = 14
        Me.graBottom.ImageOffsetY = 11
        Me.graBottom.LeftColor = System.Drawing.SystemColors.Control
        Me.graBottom.Location = New System.Drawing.Point(0, 330)
        Me.graBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graBottom.Name = "graBottom"
        Me.graBottom.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Size = New System.Drawing.Size(481, 37)
        Me.graBottom.TabIndex = 1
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
        'panelTop
        '
        Me.panelTop.Body = "Edit the existing entry below."
        Me.panelTop.BorderColor = System.Drawing.Color.Black
        Me.panelTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.panelTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.panelTop.DisplayBottomBorder = True
        Me.panelTop.DisplayTopBorder = False
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelTop.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.panelTop.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.panelTop.Image = Global.WakeOnLanEX.My.Resources.Resources.workplace_edit
        Me.panelTop.ImageOffsetX = 14
        Me.panelTop.ImageOffsetY = 10
        Me.panelTop.LeftColor = System.Drawing.SystemColors.Control
        Me.panelTop.Location = New System.Drawing.Point(0, 0)
        Me.panelTop.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.panelTop.Name = "panelTop"
        Me.panelTop.PanelStyle = WakeOnLanEX.Controls.GradientPanel.GradientStyle.Vista
        Me.panelTop.RightColor = System.Drawing.SystemColors.Control
        Me.panelTop.Size = New System.Drawing.Size(476, 49)
        Me.panelTop.TabIndex = 0
        Me.panelTop.Text3D = False
        Me.panelTop.TextColor = System.Drawing.Color.Black
        Me.panelTop.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.panelTop.TextString = ""
        Me.panelTop.Title = "Edit Entry"
        Me.panelTop.TitleBodyOffsetX = 60
        Me.panelTop.TitleBodyOffsetY = 8
        Me.panelTop.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panelTop.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'EditEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 367)
        Me.Controls.Add(Me.prpGrid)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.panelTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditEntry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Entry:"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelTop As WakeOnLanEX.Controls.GradientPanel
    Friend WithEvents graBottom As WakeOnLanEX.Controls.GradientPanel
    Friend WithEvents prpGrid As System.Windows.Forms.PropertyGrid
End Class
End Namespace
