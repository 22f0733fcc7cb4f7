Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoDiscover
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
        Me.panelTop = New WakeOnLanEX.Controls.GradientPanel()
        Me.lvwDevices = New System.Windows.Forms.ListView()
        Me.colDevices_Name = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDevices_IP = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.graBottom = New WakeOnLanEX.Controls.GradientPanel()
        Me.SuspendLayout()
        '
        'panelTop
        '
        Me.panelTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelTop.Body = "Ensure all devices are turned on."
        Me.panelTop.BorderColor = System.Drawing.Color.Black
        Me.panelTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.panelTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.panelTop.DisplayBottomBorder = True
        Me.panelTop.DisplayTopBorder = False
        Me.panelTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelTop.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.panelTop.HighlightBottom = 5
        Me.panelTop.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.panelTop.Image = Global.WakeOnLanEX.My.Resources.Resources.workstation
        Me.panelTop.ImageOffsetX = 14
        Me.panelTop.ImageOffsetY = 10
        Me.panelTop.LeftColor = System.Drawing.SystemColors.Control
        Me.panelTop.Location = New System.Drawing.Point(-1, -1)
        Me.panelTop.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.panelTop.Name = "panelTop"
        Me.panelTop.PanelStyle = WakeOnLanEX.Controls.GradientPanel.GradientStyle.Vista
        Me.panelTop.RightColor = System.Drawing.SystemColors.Control
        Me.panelTop.Size = New System.Drawing.Size(447, 49)
        Me.panelTop.TabIndex = 1
        Me.panelTop.Text3D = False
        Me.panelTop.TextColor = System.Drawing.Color.Black
        Me.panelTop.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.panelTop.TextString = ""
        Me.panelTop.Title = "Discover Devices"
        Me.panelTop.TitleBodyOffsetX = 60
        Me.panelTop.TitleBodyOffsetY = 8
        Me.panelTop.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panelTop.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'lvwDevices
        '
        Me.lvwDevices.CheckBoxes = True
        Me.lvwDevices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDevices_Name, Me.colDevices_IP})
        Me.lvwDevices.FullRowSelect = True
        Me.lvwDevices.GridLines = True
        Me.lvwDevices.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwDevices.Location = New System.Drawing.Point(6, 53)
        Me.lvwDevices.Name = "lvwDevices"
        Me.lvwDevices.Size = New System.Drawing.Size(425, 149)
        Me.lvwDevices.TabIndex = 0
        Me.lvwDevices.UseCompatibleStateImageBehavior = False
        Me.lvwDevices.View = System.Windows.Forms.View.Details
        '
        'colDevices_Name
        '
        Me.colDevices_Name.Text = "Name"
        Me.colDevices_Name.Width = 89
        '
        'colDevices_IP
        '
        Me.colDevices_IP.Text = "IP"
        Me.colDevices_IP.Width = 125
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
        Me.graBottom.Button2Text = "Add"
        Me.graBottom.DisplayBottomBorder = False
        Me.graBottom.DisplayTopBorder = True
        Me.graBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBottom.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.graBottom.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.graBottom.Image = Nothing
        Me.graBottom.ImageOffsetX = 14
        Me.graBottom.ImageOffsetY = 11
        Me.graBottom.LeftColor = System.Drawing.SystemColors.Control
        Me.graBottom.Location = New System.Drawing.Point(-1, 208)
        Me.graBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graBottom.Name = "graBottom"
        Me.graBottom.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Size = New System.Drawing.Size(443, 37)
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
        'AutoDiscover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 244)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.lvwDevices)
        Me.Controls.Add(Me.panelTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AutoDiscover"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Auto Discovery"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelTop As WakeOnLanEX.Controls.GradientPanel
    Friend WithEvents lvwDevices As System.Windows.Forms.ListView
    Friend WithEvents colDevices_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDevices_IP As System.Windows.Forms.ColumnHeader
    Friend WithEvents graBottom As WakeOnLanEX.Controls.GradientPanel
End Class
End Namespace
