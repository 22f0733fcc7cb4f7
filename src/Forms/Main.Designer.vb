Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
    Me.tbrMain = New System.Windows.Forms.ToolStrip()
    Me.tbrMain_AddEntry = New System.Windows.Forms.ToolStripButton()
    Me.tbrMain_EditEntry = New System.Windows.Forms.ToolStripButton()
    Me.tbrMain_RemoveEntry = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
    Me.tbrMain_PortableMode = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
    Me.tbrMain_CustomActions = New System.Windows.Forms.ToolStripButton()
    Me.tbrMain_Settings = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
    Me.tbrMain_About = New System.Windows.Forms.ToolStripButton()
    Me.tbrMain_Action = New System.Windows.Forms.ToolStripSplitButton()
    Me.tbrMain_Action_WakeUp = New System.Windows.Forms.ToolStripMenuItem()
    Me.tbrMain_Action_LogOff = New System.Windows.Forms.ToolStripMenuItem()
    Me.tbrMain_Action_Restart = New System.Windows.Forms.ToolStripMenuItem()
    Me.tbrMain_Action_Shutdown = New System.Windows.Forms.ToolStripMenuItem()
    Me.tbrMain_Action_Seperator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.tbrMain_Action_Message = New System.Windows.Forms.ToolStripMenuItem()
    Me.tbrMain_Action_Seperator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.tbrMain_Action_Custom = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
    Me.tbrMain_Action_Custom_EditList = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
    Me.tbrMain_Help = New System.Windows.Forms.ToolStripButton()
    Me.tbrMain_MinimiseToTray = New System.Windows.Forms.ToolStripButton()
    Me.lvwAddressBook = New System.Windows.Forms.ListView()
    Me.ctxAddressBook = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.ctxAddressBook_Selection = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Selection_All = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Selection_Inverse = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Selection_None = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Selection_Seperator = New System.Windows.Forms.ToolStripSeparator()
    Me.ctxAddressBook_Selection_Online = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Selection_Offline = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.ctxAddressBook_Action = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Action_WakeUp = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Action_LogOff = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Action_Restart = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Action_Shutdown = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Action_Seperator = New System.Windows.Forms.ToolStripSeparator()
    Me.ctxAddressBook_Action_Message = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_Custom = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxAddressBook_CustomSeperator = New System.Windows.Forms.ToolStripSeparator()
    Me.ctxAddressBook_Columns = New System.Windows.Forms.ToolStripMenuItem()
    Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
    Me.ctxSendAction = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.ctxSendAction_WakeUp = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxSendAction_Shutdown = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxSendAction_Restart = New System.Windows.Forms.ToolStripMenuItem()
    Me.ctxSendAction_LogOff = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.ctxSendAction_Message = New System.Windows.Forms.ToolStripMenuItem()
    Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
    Me.ctxNotifyIcon = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.ctxNotifyIcon_HideShowWindow = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.ctxNotifyIcon_Exit = New System.Windows.Forms.ToolStripMenuItem()
    Me.tmrMinimiseOnStartup = New System.Windows.Forms.Timer(Me.components)
    Me.graNoEntries = New WakeOnLanEX.Controls.GradientPanel()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.picDonation = New System.Windows.Forms.PictureBox()
    Me.tbrMain.SuspendLayout()
    Me.ctxAddressBook.SuspendLayout()
    Me.ctxSendAction.SuspendLayout()
    Me.ctxNotifyIcon.SuspendLayout()
    Me.graNoEntries.SuspendLayout()
    CType(Me.picDonation, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'tbrMain
    '
    Me.tbrMain.AutoSize = False
    Me.tbrMain.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.tbrMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.tbrMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrMain_AddEntry, Me.tbrMain_EditEntry, Me.tbrMain_RemoveEntry, Me.ToolStripSeparator4, Me.tbrMain_PortableMode, Me.ToolStripSeparator8, Me.tbrMain_CustomActions, Me.tbrMain_Settings, Me.ToolStripSeparator6, Me.tbrMain_About, Me.tbrMain_Action, Me.ToolStripSeparator5, Me.tbrMain_Help, Me.tbrMain_MinimiseToTray})
    Me.tbrMain.Location = New System.Drawing.Point(0, 143)
    Me.tbrMain.Name = "tbrMain"
    Me.tbrMain.Size = New System.Drawing.Size(374, 25)
    Me.tbrMain.Stretch = True
    Me.tbrMain.TabIndex = 1
    Me.tbrMain.Text = "MainToolbar"
    '
    'tbrMain_AddEntry
    '
    Me.tbrMain_AddEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_AddEntry.Image = My.Resources.Resources.address_book_add
    Me.tbrMain_AddEntry.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_AddEntry.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
    Me.tbrMain_AddEntry.Name = "tbrMain_AddEntry"
    Me.tbrMain_AddEntry.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_AddEntry.Text = "Add"
    Me.tbrMain_AddEntry.ToolTipText = "Add a new entry to the address book ..."
    '
    'tbrMain_EditEntry
    '
    Me.tbrMain_EditEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_EditEntry.Enabled = False
    Me.tbrMain_EditEntry.Image = My.Resources.Resources.address_book_edit
    Me.tbrMain_EditEntry.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_EditEntry.Name = "tbrMain_EditEntry"
    Me.tbrMain_EditEntry.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_EditEntry.Text = "Edit"
    Me.tbrMain_EditEntry.ToolTipText = "Edit the selected address book entry ..."
    '
    'tbrMain_RemoveEntry
    '
    Me.tbrMain_RemoveEntry.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_RemoveEntry.Enabled = False
    Me.tbrMain_RemoveEntry.Image = My.Resources.Resources.address_book_delete
    Me.tbrMain_RemoveEntry.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_RemoveEntry.Name = "tbrMain_RemoveEntry"
    Me.tbrMain_RemoveEntry.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_RemoveEntry.Text = "Remove"
    Me.tbrMain_RemoveEntry.ToolTipText = "Removes all of the selected entries from the address book"
    '
    'ToolStripSeparator4
    '
    Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
    Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
    '
    'tbrMain_PortableMode
    '
    Me.tbrMain_PortableMode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_PortableMode.Image = My.Resources.Resources.hard_drive
    Me.tbrMain_PortableMode.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_PortableMode.Name = "tbrMain_PortableMode"
    Me.tbrMain_PortableMode.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_PortableMode.Text = "Enable or disable Portable Mode"
    '
    'ToolStripSeparator8
    '
    Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
    Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
    '
    'tbrMain_CustomActions
    '
    Me.tbrMain_CustomActions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_CustomActions.Image = My.Resources.Resources.gear_edit
    Me.tbrMain_CustomActions.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_CustomActions.Name = "tbrMain_CustomActions"
    Me.tbrMain_CustomActions.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_CustomActions.Text = "Custom Actions"
    Me.tbrMain_CustomActions.ToolTipText = "Display the custom action editor..."
    '
    'tbrMain_Settings
    '
    Me.tbrMain_Settings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_Settings.Image = My.Resources.Resources.preferences
    Me.tbrMain_Settings.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_Settings.Name = "tbrMain_Settings"
    Me.tbrMain_Settings.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_Settings.Text = "Settings"
    Me.tbrMain_Settings.ToolTipText = "Display application settings ..."
    '
    'ToolStripSeparator6
    '
    Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
    Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
    '
    'tbrMain_About
    '
    Me.tbrMain_About.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_About.Image = My.Resources.Resources.about
    Me.tbrMain_About.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_About.Name = "tbrMain_About"
    Me.tbrMain_About.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_About.Text = "Information"
    Me.tbrMain_About.ToolTipText = "Display application information ..."
    '
    'tbrMain_Action
    '
    Me.tbrMain_Action.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.tbrMain_Action.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrMain_Action_WakeUp, Me.tbrMain_Action_LogOff, Me.tbrMain_Action_Restart, Me.tbrMain_Action_Shutdown, Me.tbrMain_Action_Seperator1, Me.tbrMain_Action_Message, Me.tbrMain_Action_Seperator2, Me.tbrMain_Action_Custom})
    Me.tbrMain_Action.Enabled = False
    Me.tbrMain_Action.Image = My.Resources.Resources.navigate_close
    Me.tbrMain_Action.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_Action.Margin = New System.Windows.Forms.Padding(0, 1, 2, 2)
    Me.tbrMain_Action.Name = "tbrMain_Action"
    Me.tbrMain_Action.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
    Me.tbrMain_Action.Size = New System.Drawing.Size(103, 22)
    Me.tbrMain_Action.Text = "Send Action"
    Me.tbrMain_Action.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
    '
    'tbrMain_Action_WakeUp
    '
    Me.tbrMain_Action_WakeUp.Image = My.Resources.Resources.alarmclock
    Me.tbrMain_Action_WakeUp.Name = "tbrMain_Action_WakeUp"
    Me.tbrMain_Action_WakeUp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
    Me.tbrMain_Action_WakeUp.Size = New System.Drawing.Size(168, 22)
    Me.tbrMain_Action_WakeUp.Tag = "WakeUp"
    Me.tbrMain_Action_WakeUp.Text = "Wake-Up"
    '
    'tbrMain_Action_LogOff
    '
    Me.tbrMain_Action_LogOff.Image = CType(resources.GetObject("tbrMain_Action_LogOff.Image"), System.Drawing.Image)
    Me.tbrMain_Action_LogOff.Name = "tbrMain_Action_LogOff"
    Me.tbrMain_Action_LogOff.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
    Me.tbrMain_Action_LogOff.Size = New System.Drawing.Size(168, 22)
    Me.tbrMain_Action_LogOff.Tag = "LogOff"
    Me.tbrMain_Action_LogOff.Text = "Log-Off"
    '
    'tbrMain_Action_Restart
    '
    Me.tbrMain_Action_Restart.Name = "tbrMain_Action_Restart"
    Me.tbrMain_Action_Restart.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
    Me.tbrMain_Action_Restart.Size = New System.Drawing.Size(168, 22)
    Me.tbrMain_Action_Restart.Tag = "Restart"
    Me.tbrMain_Action_Restart.Text = "Restart"
    '
    'tbrMain_Action_Shutdown
    '
    Me.tbrMain_Action_Shutdown.Image = My.Resources.Resources.moon
    Me.tbrMain_Action_Shutdown.Name = "tbrMain_Action_Shutdown"
    Me.tbrMain_Action_Shutdown.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
    Me.tbrMain_Action_Shutdown.Size = New System.Drawing.Size(168, 22)
    Me.tbrMain_Action_Shutdown.Tag = "Shutdown"
    Me.tbrMain_Action_Shutdown.Text = "Shutdown"
    '
    'tbrMain_Action_Seperator1
    '
    Me.tbrMain_Action_Seperator1.Name = "tbrMain_Action_Seperator1"
    Me.tbrMain_Action_Seperator1.Size = New System.Drawing.Size(165, 6)
    '
    'tbrMain_Action_Message
    '
    Me.tbrMain_Action_Message.Image = My.Resources.Resources.message1
    Me.tbrMain_Action_Message.Name = "tbrMain_Action_Message"
    Me.tbrMain_Action_Message.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
    Me.tbrMain_Action_Message.Size = New System.Drawing.Size(168, 22)
    Me.tbrMain_Action_Message.Tag = "Message"
    Me.tbrMain_Action_Message.Text = "Message"
    '
    'tbrMain_Action_Seperator2
    '
    Me.tbrMain_Action_Seperator2.Name = "tbrMain_Action_Seperator2"
    Me.tbrMain_Action_Seperator2.Size = New System.Drawing.Size(165, 6)
    '
    'tbrMain_Action_Custom
    '
    Me.tbrMain_Action_Custom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator7, Me.tbrMain_Action_Custom_EditList})
    Me.tbrMain_Action_Custom.Name = "tbrMain_Action_Custom"
    Me.tbrMain_Action_Custom.Size = New System.Drawing.Size(168, 22)
    Me.tbrMain_Action_Custom.Text = "Custom"
    '
    'ToolStripSeparator7
    '
    Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
    Me.ToolStripSeparator7.Size = New System.Drawing.Size(164, 6)
    '
    'tbrMain_Action_Custom_EditList
    '
    Me.tbrMain_Action_Custom_EditList.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbrMain_Action_Custom_EditList.Image = My.Resources.Resources.gear_edit
    Me.tbrMain_Action_Custom_EditList.Name = "tbrMain_Action_Custom_EditList"
    Me.tbrMain_Action_Custom_EditList.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
    Me.tbrMain_Action_Custom_EditList.Size = New System.Drawing.Size(167, 22)
    Me.tbrMain_Action_Custom_EditList.Text = "Edit List..."
    '
    'ToolStripSeparator5
    '
    Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
    Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
    '
    'tbrMain_Help
    '
    Me.tbrMain_Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_Help.Image = My.Resources.Resources.help2
    Me.tbrMain_Help.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_Help.Name = "tbrMain_Help"
    Me.tbrMain_Help.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_Help.Text = "Help"
    Me.tbrMain_Help.ToolTipText = "Display application documentation ..."
    '
    'tbrMain_MinimiseToTray
    '
    Me.tbrMain_MinimiseToTray.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.tbrMain_MinimiseToTray.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbrMain_MinimiseToTray.Image = My.Resources.Resources.nav_down_right_yellow
    Me.tbrMain_MinimiseToTray.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbrMain_MinimiseToTray.Name = "tbrMain_MinimiseToTray"
    Me.tbrMain_MinimiseToTray.Size = New System.Drawing.Size(23, 22)
    Me.tbrMain_MinimiseToTray.Text = "Hide"
    Me.tbrMain_MinimiseToTray.ToolTipText = "Minimise to the system tray"
    '
    'lvwAddressBook
    '
    Me.lvwAddressBook.AllowColumnReorder = True
    Me.lvwAddressBook.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.lvwAddressBook.CheckBoxes = True
    Me.lvwAddressBook.ContextMenuStrip = Me.ctxAddressBook
    Me.lvwAddressBook.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lvwAddressBook.FullRowSelect = True
    Me.lvwAddressBook.GridLines = True
    Me.lvwAddressBook.Location = New System.Drawing.Point(0, 0)
    Me.lvwAddressBook.Name = "lvwAddressBook"
    Me.lvwAddressBook.Size = New System.Drawing.Size(374, 143)
    Me.lvwAddressBook.SmallImageList = Me.imlImages
    Me.lvwAddressBook.TabIndex = 0
    Me.lvwAddressBook.UseCompatibleStateImageBehavior = False
    Me.lvwAddressBook.View = System.Windows.Forms.View.Details
    '
    'ctxAddressBook
    '
    Me.ctxAddressBook.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxAddressBook_Selection, Me.ToolStripSeparator3, Me.ctxAddressBook_Action, Me.ctxAddressBook_Custom, Me.ctxAddressBook_CustomSeperator, Me.ctxAddressBook_Columns})
    Me.ctxAddressBook.Name = "ctxAddressBook"
    Me.ctxAddressBook.Size = New System.Drawing.Size(135, 104)
    '
    'ctxAddressBook_Selection
    '
    Me.ctxAddressBook_Selection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxAddressBook_Selection_All, Me.ctxAddressBook_Selection_Inverse, Me.ctxAddressBook_Selection_None, Me.ctxAddressBook_Selection_Seperator, Me.ctxAddressBook_Selection_Online, Me.ctxAddressBook_Selection_Offline})
    Me.ctxAddressBook_Selection.Name = "ctxAddressBook_Selection"
    Me.ctxAddressBook_Selection.Size = New System.Drawing.Size(134, 22)
    Me.ctxAddressBook_Selection.Text = "Select ..."
    '
    'ctxAddressBook_Selection_All
    '
    Me.ctxAddressBook_Selection_All.Image = My.Resources.Resources.checkbox
    Me.ctxAddressBook_Selection_All.Name = "ctxAddressBook_Selection_All"
    Me.ctxAddressBook_Selection_All.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
    Me.ctxAddressBook_Selection_All.Size = New System.Drawing.Size(152, 22)
    Me.ctxAddressBook_Selection_All.Text = "All"
    '
    'ctxAddressBook_Selection_Inverse
    '
    Me.ctxAddressBook_Selection_Inverse.Name = "ctxAddressBook_Selection_Inverse"
    Me.ctxAddressBook_Selection_Inverse.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
    Me.ctxAddressBook_Selection_Inverse.Size = New System.Drawing.Size(152, 22)
    Me.ctxAddressBook_Selection_Inverse.Text = "Inverse"
    '
    'ctxAddressBook_Selection_None
    '
    Me.ctxAddressBook_Selection_None.Image = My.Resources.Resources.checkbox_unchecked
    Me.ctxAddressBook_Selection_None.Name = "ctxAddressBook_Selection_None"
    Me.ctxAddressBook_Selection_None.Size = New System.Drawing.Size(152, 22)
    Me.ctxAddressBook_Selection_None.Text = "None"
    '
    'ctxAddressBook_Selection_Seperator
    '
    Me.ctxAddressBook_Selection_Seperator.Name = "ctxAddressBook_Selection_Seperator"
    Me.ctxAddressBook_Selection_Seperator.Size = New System.Drawing.Size(149, 6)
    '
    'ctxAddressBook_Selection_Online
    '
    Me.ctxAddressBook_Selection_Online.Image = My.Resources.Resources.bullet_ball_glass_green
    Me.ctxAddressBook_Selection_Online.Name = "ctxAddressBook_Selection_Online"
    Me.ctxAddressBook_Selection_Online.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
    Me.ctxAddressBook_Selection_Online.Size = New System.Drawing.Size(152, 22)
    Me.ctxAddressBook_Selection_Online.Text = "Online"
    '
    'ctxAddressBook_Selection_Offline
    '
    Me.ctxAddressBook_Selection_Offline.Image = My.Resources.Resources.bullet_ball_glass_grey
    Me.ctxAddressBook_Selection_Offline.Name = "ctxAddressBook_Selection_Offline"
    Me.ctxAddressBook_Selection_Offline.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
    Me.ctxAddressBook_Selection_Offline.Size = New System.Drawing.Size(152, 22)
    Me.ctxAddressBook_Selection_Offline.Text = "Offline"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(131, 6)
    '
    'ctxAddressBook_Action
    '
    Me.ctxAddressBook_Action.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxAddressBook_Action_WakeUp, Me.ctxAddressBook_Action_LogOff, Me.ctxAddressBook_Action_Restart, Me.ctxAddressBook_Action_Shutdown, Me.ctxAddressBook_Action_Seperator, Me.ctxAddressBook_Action_Message})
    Me.ctxAddressBook_Action.Enabled = False
    Me.ctxAddressBook_Action.Image = My.Resources.Resources.navigate_close
    Me.ctxAddressBook_Action.Name = "ctxAddressBook_Action"
    Me.ctxAddressBook_Action.Size = New System.Drawing.Size(134, 22)
    Me.ctxAddressBook_Action.Text = "Action"
    '
    'ctxAddressBook_Action_WakeUp
    '
    Me.ctxAddressBook_Action_WakeUp.Image = My.Resources.Resources.alarmclock
    Me.ctxAddressBook_Action_WakeUp.Name = "ctxAddressBook_Action_WakeUp"
    Me.ctxAddressBook_Action_WakeUp.ShortcutKeyDisplayString = "Ctrl+W"
    Me.ctxAddressBook_Action_WakeUp.Size = New System.Drawing.Size(168, 22)
    Me.ctxAddressBook_Action_WakeUp.Text = "Wake-Up"
    '
    'ctxAddressBook_Action_LogOff
    '
    Me.ctxAddressBook_Action_LogOff.Image = CType(resources.GetObject("ctxAddressBook_Action_LogOff.Image"), System.Drawing.Image)
    Me.ctxAddressBook_Action_LogOff.Name = "ctxAddressBook_Action_LogOff"
    Me.ctxAddressBook_Action_LogOff.ShortcutKeyDisplayString = "Ctrl+L"
    Me.ctxAddressBook_Action_LogOff.Size = New System.Drawing.Size(168, 22)
    Me.ctxAddressBook_Action_LogOff.Text = "Log-Off"
    '
    'ctxAddressBook_Action_Restart
    '
    Me.ctxAddressBook_Action_Restart.Name = "ctxAddressBook_Action_Restart"
    Me.ctxAddressBook_Action_Restart.ShortcutKeyDisplayString = "Ctrl+R"
    Me.ctxAddressBook_Action_Restart.Size = New System.Drawing.Size(168, 22)
    Me.ctxAddressBook_Action_Restart.Text = "Restart"
    '
    'ctxAddressBook_Action_Shutdown
    '
    Me.ctxAddressBook_Action_Shutdown.Image = My.Resources.Resources.moon
    Me.ctxAddressBook_Action_Shutdown.Name = "ctxAddressBook_Action_Shutdown"
    Me.ctxAddressBook_Action_Shutdown.ShortcutKeyDisplayString = "Ctrl+S"
    Me.ctxAddressBook_Action_Shutdown.Size = New System.Drawing.Size(168, 22)
    Me.ctxAddressBook_Action_Shutdown.Text = "Shutdown"
    '
    'ctxAddressBook_Action_Seperator
    '
    Me.ctxAddressBook_Action_Seperator.Name = "ctxAddressBook_Action_Seperator"
    Me.ctxAddressBook_Action_Seperator.Size = New System.Drawing.Size(165, 6)
    '
    'ctxAddressBook_Action_Message
    '
    Me.ctxAddressBook_Action_Message.Image = My.Resources.Resources.message1
    Me.ctxAddressBook_Action_Message.Name = "ctxAddressBook_Action_Message"
    Me.ctxAddressBook_Action_Message.ShortcutKeyDisplayString = "Ctrl+M"
    Me.ctxAddressBook_Action_Message.Size = New System.Drawing.Size(168, 22)
    Me.ctxAddressBook_Action_Message.Text = "Message"
    '
    'ctxAddressBook_Custom
    '
    Me.ctxAddressBook_Custom.Enabled = False
    Me.ctxAddressBook_Custom.Image = My.Resources.Resources.gear
    Me.ctxAddressBook_Custom.Name = "ctxAddressBook_Custom"
    Me.ctxAddressBook_Custom.Size = New System.Drawing.Size(134, 22)
    Me.ctxAddressBook_Custom.Text = "Custom"
    '
    'ctxAddressBook_CustomSeperator
    '
    Me.ctxAddressBook_CustomSeperator.Name = "ctxAddressBook_CustomSeperator"
    Me.ctxAddressBook_CustomSeperator.Size = New System.Drawing.Size(131, 6)
    '
    'ctxAddressBook_Columns
    '
    Me.ctxAddressBook_Columns.Image = My.Resources.Resources.table_column
    Me.ctxAddressBook_Columns.Name = "ctxAddressBook_Columns"
    Me.ctxAddressBook_Columns.Size = New System.Drawing.Size(134, 22)
    Me.ctxAddressBook_Columns.Text = "Columns ..."
    '
    'imlImages
    '
    Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
    Me.imlImages.Images.SetKeyName(0, "state_unknown")
    Me.imlImages.Images.SetKeyName(1, "state_online")
    Me.imlImages.Images.SetKeyName(2, "state_offline")
    Me.imlImages.Images.SetKeyName(3, "state_error")
    Me.imlImages.Images.SetKeyName(4, "state_fatalerror")
    '
    'ctxSendAction
    '
    Me.ctxSendAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxSendAction_WakeUp, Me.ctxSendAction_Shutdown, Me.ctxSendAction_Restart, Me.ctxSendAction_LogOff, Me.ToolStripSeparator2, Me.ctxSendAction_Message})
    Me.ctxSendAction.Name = "ctxSendAction"
    Me.ctxSendAction.Size = New System.Drawing.Size(169, 120)
    '
    'ctxSendAction_WakeUp
    '
    Me.ctxSendAction_WakeUp.Image = My.Resources.Resources.alarmclock
    Me.ctxSendAction_WakeUp.Name = "ctxSendAction_WakeUp"
    Me.ctxSendAction_WakeUp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
    Me.ctxSendAction_WakeUp.Size = New System.Drawing.Size(168, 22)
    Me.ctxSendAction_WakeUp.Text = "Wake-Up"
    '
    'ctxSendAction_Shutdown
    '
    Me.ctxSendAction_Shutdown.Image = My.Resources.Resources.moon
    Me.ctxSendAction_Shutdown.Name = "ctxSendAction_Shutdown"
    Me.ctxSendAction_Shutdown.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
    Me.ctxSendAction_Shutdown.Size = New System.Drawing.Size(168, 22)
    Me.ctxSendAction_Shutdown.Text = "Shutdown"
    '
    'ctxSendAction_Restart
    '
    Me.ctxSendAction_Restart.Name = "ctxSendAction_Restart"
    Me.ctxSendAction_Restart.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
    Me.ctxSendAction_Restart.Size = New System.Drawing.Size(168, 22)
    Me.ctxSendAction_Restart.Text = "Restart"
    '
    'ctxSendAction_LogOff
    '
    Me.ctxSendAction_LogOff.Image = CType(resources.GetObject("ctxSendAction_LogOff.Image"), System.Drawing.Image)
    Me.ctxSendAction_LogOff.Name = "ctxSendAction_LogOff"
    Me.ctxSendAction_LogOff.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
    Me.ctxSendAction_LogOff.Size = New System.Drawing.Size(168, 22)
    Me.ctxSendAction_LogOff.Text = "Log-Off"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(165, 6)
    '
    'ctxSendAction_Message
    '
    Me.ctxSendAction_Message.Image = My.Resources.Resources.message1
    Me.ctxSendAction_Message.Name = "ctxSendAction_Message"
    Me.ctxSendAction_Message.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
    Me.ctxSendAction_Message.Size = New System.Drawing.Size(168, 22)
    Me.ctxSendAction_Message.Text = "Message"
    '
    'NotifyIcon
    '
    Me.NotifyIcon.ContextMenuStrip = Me.ctxNotifyIcon
    Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
    Me.NotifyIcon.Text = "WoLEX"
    Me.NotifyIcon.Visible = True
    '
    'ctxNotifyIcon
    '
    Me.ctxNotifyIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxNotifyIcon_HideShowWindow, Me.ToolStripSeparator1, Me.ctxNotifyIcon_Exit})
    Me.ctxNotifyIcon.Name = "ctxNotifyIcon"
    Me.ctxNotifyIcon.Size = New System.Drawing.Size(147, 54)
    '
    'ctxNotifyIcon_HideShowWindow
    '
    Me.ctxNotifyIcon_HideShowWindow.Image = My.Resources.Resources.window
    Me.ctxNotifyIcon_HideShowWindow.Name = "ctxNotifyIcon_HideShowWindow"
    Me.ctxNotifyIcon_HideShowWindow.Size = New System.Drawing.Size(146, 22)
    Me.ctxNotifyIcon_HideShowWindow.Text = "Hide Window"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(143, 6)
    '
    'ctxNotifyIcon_Exit
    '
    Me.ctxNotifyIcon_Exit.Image = CType(resources.GetObject("ctxNotifyIcon_Exit.Image"), System.Drawing.Image)
    Me.ctxNotifyIcon_Exit.Name = "ctxNotifyIcon_Exit"
    Me.ctxNotifyIcon_Exit.Size = New System.Drawing.Size(146, 22)
    Me.ctxNotifyIcon_Exit.Text = "Exit"
    '
    'tmrMinimiseOnStartup
    '
    Me.tmrMinimiseOnStartup.Interval = 150
    '
    'graNoEntries
    '
    Me.graNoEntries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.graNoEntries.Body = ""
    Me.graNoEntries.BorderColor = System.Drawing.Color.Black
    Me.graNoEntries.BorderHighlight = System.Drawing.SystemColors.ControlDark
    Me.graNoEntries.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
    Me.graNoEntries.Controls.Add(Me.Label1)
    Me.graNoEntries.Controls.Add(Me.Label2)
    Me.graNoEntries.Controls.Add(Me.picDonation)
    Me.graNoEntries.DisplayBottomBorder = False
    Me.graNoEntries.DisplayTopBorder = False
    Me.graNoEntries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.graNoEntries.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.graNoEntries.HorizontalAlignment = System.Drawing.StringAlignment.Center
    Me.graNoEntries.Image = My.Resources.Resources.address_book
    Me.graNoEntries.ImageOffsetX = 14
    Me.graNoEntries.ImageOffsetY = 14
    Me.graNoEntries.LeftColor = System.Drawing.Color.Gainsboro
    Me.graNoEntries.Location = New System.Drawing.Point(0, 0)
    Me.graNoEntries.MiddleColor = System.Drawing.SystemColors.AppWorkspace
    Me.graNoEntries.Name = "graNoEntries"
    Me.graNoEntries.RightColor = System.Drawing.SystemColors.ControlLightLight
    Me.graNoEntries.Size = New System.Drawing.Size(374, 143)
    Me.graNoEntries.TabIndex = 3
    Me.graNoEntries.Text3D = False
    Me.graNoEntries.TextColor = System.Drawing.Color.Black
    Me.graNoEntries.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
    Me.graNoEntries.TextString = ""
    Me.graNoEntries.Title = ""
    Me.graNoEntries.TitleBodyOffsetX = 74
    Me.graNoEntries.TitleBodyOffsetY = 10
    Me.graNoEntries.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
    Me.graNoEntries.VerticalAlignment = System.Drawing.StringAlignment.Center
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(64, 13)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(122, 23)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Address Book"
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Location = New System.Drawing.Point(65, 36)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(306, 92)
    Me.Label2.TabIndex = 5
    Me.Label2.Text = resources.GetString("Label2.Text")
    '
    'picDonation
    '
    Me.picDonation.BackColor = System.Drawing.Color.Transparent
    Me.picDonation.Image = My.Resources.Resources.symbol_exclamationmark
    Me.picDonation.Location = New System.Drawing.Point(43, 106)
    Me.picDonation.Name = "picDonation"
    Me.picDonation.Size = New System.Drawing.Size(16, 16)
    Me.picDonation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picDonation.TabIndex = 6
    Me.picDonation.TabStop = False
    '
    'Main
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(374, 168)
    Me.Controls.Add(Me.graNoEntries)
    Me.Controls.Add(Me.lvwAddressBook)
    Me.Controls.Add(Me.tbrMain)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "Main"
    Me.Text = "Wake On Lan Ex v2.00"
    Me.tbrMain.ResumeLayout(False)
    Me.tbrMain.PerformLayout()
    Me.ctxAddressBook.ResumeLayout(False)
    Me.ctxSendAction.ResumeLayout(False)
    Me.ctxNotifyIcon.ResumeLayout(False)
    Me.graNoEntries.ResumeLayout(False)
    Me.graNoEntries.PerformLayout()
    CType(Me.picDonation, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents lvwAddressBook As System.Windows.Forms.ListView
  Friend WithEvents ctxSendAction As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents ctxSendAction_WakeUp As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxSendAction_Shutdown As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxSendAction_Restart As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxSendAction_LogOff As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents imlImages As System.Windows.Forms.ImageList
  Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
  Friend WithEvents ctxNotifyIcon As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents ctxNotifyIcon_HideShowWindow As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ctxNotifyIcon_Exit As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ctxSendAction_Message As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents ctxAddressBook_Columns As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ctxAddressBook_Selection As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Selection_All As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Selection_Inverse As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Selection_None As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Selection_Seperator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ctxAddressBook_Selection_Online As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Selection_Offline As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tbrMain As System.Windows.Forms.ToolStrip
  Friend WithEvents tbrMain_EditEntry As System.Windows.Forms.ToolStripButton
  Friend WithEvents tbrMain_RemoveEntry As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tbrMain_Settings As System.Windows.Forms.ToolStripButton
  Friend WithEvents tbrMain_About As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tbrMain_Action As System.Windows.Forms.ToolStripSplitButton
  Friend WithEvents tbrMain_Action_WakeUp As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tbrMain_Action_LogOff As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tbrMain_Action_Restart As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tbrMain_Action_Shutdown As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tbrMain_Action_Seperator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tbrMain_Action_Message As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tbrMain_Help As System.Windows.Forms.ToolStripButton
  Friend WithEvents tmrMinimiseOnStartup As System.Windows.Forms.Timer
  Friend WithEvents tbrMain_MinimiseToTray As System.Windows.Forms.ToolStripButton
  Friend WithEvents tbrMain_Action_Seperator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tbrMain_Action_Custom As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tbrMain_Action_Custom_EditList As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tbrMain_CustomActions As System.Windows.Forms.ToolStripButton
  Friend WithEvents tbrMain_PortableMode As System.Windows.Forms.ToolStripButton
  Friend WithEvents tbrMain_AddEntry As System.Windows.Forms.ToolStripButton
  Friend WithEvents ctxAddressBook_Custom As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_CustomSeperator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ctxAddressBook_Action As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Action_WakeUp As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Action_LogOff As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Action_Restart As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Action_Shutdown As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ctxAddressBook_Action_Seperator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ctxAddressBook_Action_Message As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents graNoEntries As WakeOnLanEX.Controls.GradientPanel
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents picDonation As System.Windows.Forms.PictureBox
  Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
