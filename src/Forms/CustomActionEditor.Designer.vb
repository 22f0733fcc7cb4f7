Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomActionEditor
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
        Me.lvwActions = New System.Windows.Forms.ListView
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdMoveToTop = New System.Windows.Forms.Button
        Me.cmdMoveUp = New System.Windows.Forms.Button
        Me.cmdMoveDown = New System.Windows.Forms.Button
        Me.cmdMoveToBottom = New System.Windows.Forms.Button
        Me.prpGrid = New System.Windows.Forms.PropertyGrid
        Me.graBottom = New WakeOnLanEX.Controls.GradientPanel
        Me.panelTop = New WakeOnLanEX.Controls.GradientPanel
        Me.SuspendLayout()
        '
        'lvwActions
        '
        Me.lvwActions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvwActions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName})
        Me.lvwActions.FullRowSelect = True
        Me.lvwActions.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwActions.HideSelection = False
        Me.lvwActions.Location = New System.Drawing.Point(6, 55)
        Me.lvwActions.MultiSelect = False
        Me.lvwActions.Name = "lvwActions"
        Me.lvwActions.Size = New System.Drawing.Size(160, 240)
        Me.lvwActions.TabIndex = 0
        Me.lvwActions.UseCompatibleStateImageBehavior = False
        Me.lvwActions.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 138
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(6, 301)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(60, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.Location = New System.Drawing.Point(72, 301)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(60, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'cmdMoveToTop
        '
        Me.cmdMoveToTop.Enabled = False
        Me.cmdMoveToTop.Image = Global.WakeOnLanEX.My.Resources.Resources.arrow_up_green
        Me.cmdMoveToTop.Location = New System.Drawing.Point(170, 55)
        Me.cmdMoveToTop.Name = "cmdMoveToTop"
        Me.cmdMoveToTop.Size = New System.Drawing.Size(26, 26)
        Me.cmdMoveToTop.TabIndex = 3
        Me.cmdMoveToTop.UseVisualStyleBackColor = True
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.Enabled = False
        Me.cmdMoveUp.Image = Global.WakeOnLanEX.My.Resources.Resources.arrow_up_blue
        Me.cmdMoveUp.Location = New System.Drawing.Point(170, 85)
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.Size = New System.Drawing.Size(26, 26)
        Me.cmdMoveUp.TabIndex = 4
        Me.cmdMoveUp.UseVisualStyleBackColor = True
        '
        'cmdMoveDown
        '
        Me.cmdMoveDown.Enabled = False
        Me.cmdMoveDown.Image = Global.WakeOnLanEX.My.Resources.Resources.arrow_down_blue
        Me.cmdMoveDown.Location = New System.Drawing.Point(170, 115)
        Me.cmdMoveDown.Name = "cmdMoveDown"
        Me.cmdMoveDown.Size = New System.Drawing.Size(26, 26)
        Me.cmdMoveDown.TabIndex = 5
        Me.cmdMoveDown.UseVisualStyleBackColor = True
        '
        'cmdMoveToBottom
        '
        Me.cmdMoveToBottom.Enabled = False
        Me.cmdMoveToBottom.Image = Global.WakeOnLanEX.My.Resources.Resources.arrow_down_green
        Me.cmdMoveToBottom.Location = New System.Drawing.Point(170, 145)
        Me.cmdMoveToBottom.Name = "cmdMoveToBottom"
        Me.cmdMoveToBottom.Size = New System.Drawing.Size(26, 26)
        Me.cmdMoveToBottom.TabIndex = 6
        Me.cmdMoveToBottom.UseVisualStyleBackColor = True
        '
        'prpGrid
        '
        Me.prpGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.prpGrid.Location = New System.Drawing.Point(202, 55)
        Me.prpGrid.Name = "prpGrid"
        Me.prpGrid.Size = New System.Drawing.Size(268, 269)
        Me.prpGrid.TabIndex = 7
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
        Me.graBottom.TabIndex = 8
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
        Me.panelTop.Body = "Add, edit, remove and order the actions that can be run against address book entries."
        Me.panelTop.BorderColor = System.Drawing.Color.Black
        Me.panelTop.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.panelTop.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.panelTop.DisplayBottomBorder = True
        Me.panelTop.DisplayTopBorder = False
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelTop.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.panelTop.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.panelTop.Image = Global.WakeOnLanEX.My.Resources.Resources.gear_edit1
        Me.panelTop.ImageOffsetX = 14
        Me.panelTop.ImageOffsetY = 10
        Me.panelTop.LeftColor = System.Drawing.SystemColors.Control
        Me.panelTop.Location = New System.Drawing.Point(0, 0)
        Me.panelTop.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.panelTop.Name = "panelTop"
        Me.panelTop.PanelStyle = WakeOnLanEX.Controls.GradientPanel.GradientStyle.Vista
        Me.panelTop.RightColor = System.Drawing.SystemColors.Control
        Me.panelTop.Size = New System.Drawing.Size(476, 49)
        Me.panelTop.TabIndex = 9
        Me.panelTop.Text3D = False
        Me.panelTop.TextColor = System.Drawing.Color.Black
        Me.panelTop.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.panelTop.TextString = ""
        Me.panelTop.Title = "Custom Actions"
        Me.panelTop.TitleBodyOffsetX = 60
        Me.panelTop.TitleBodyOffsetY = 8
        Me.panelTop.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.panelTop.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'CustomActionEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 367)
        Me.Controls.Add(Me.lvwActions)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdMoveToTop)
        Me.Controls.Add(Me.cmdMoveUp)
        Me.Controls.Add(Me.cmdMoveDown)
        Me.Controls.Add(Me.cmdMoveToBottom)
        Me.Controls.Add(Me.prpGrid)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.panelTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomActionEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Custom Actions"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvwActions As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdMoveToTop As System.Windows.Forms.Button
    Friend WithEvents cmdMoveUp As System.Windows.Forms.Button
    Friend WithEvents cmdMoveDown As System.Windows.Forms.Button
    Friend WithEvents cmdMoveToBottom As System.Windows.Forms.Button
    Friend WithEvents prpGrid As System.Windows.Forms.PropertyGrid
    Friend WithEvents graBottom As WakeOnLanEX.Controls.GradientPanel
    Friend WithEvents panelTop As WakeOnLanEX.Controls.GradientPanel
End Class
End Namespace
