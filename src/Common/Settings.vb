Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Namespace Common
  Class Settings

#Region "Variables"

    Private Shared ActionFont As Font
    Private Shared DefaultActionFont As Font

    Private Shared CurrentRenderer As ToolStripProfessionalRenderer

    Friend Shared Main As Types.Settings = New Types.Settings
    Friend Shared PortableMode As Boolean
    Friend Shared DoNotSaveSettingsOnExit As Boolean

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads / Deserialises the settings XML file.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Shared Sub Load()
      ' Check if the file exists. If it does not, then just exit now.
      If Not WakeOnLanEX.Helpers.File.Exists(Locations.File.Settings) Then
        ' With no file, Main keeps what it already holds. On first start that is the default
        ' instance created at its declaration.
        Return
      End If

      ' Declare variables.
      Dim fs As XmlTextReader = Nothing
      Dim ser As XmlSerializer
      Dim ex As Exception

      ' Attempt to load the settings.
      Try
        fs = New XmlTextReader(Locations.File.Settings)
        ser = New XmlSerializer(GetType(Types.Settings))

        ' Any failure while reading or converting replaces Main with defaults and leaves the file
        ' on disk as it was.
        Main = CType(ser.Deserialize(fs), Types.Settings)

        ' Convert ping interval the new format.
        If (Main.Network.PingAddressBookEntriesTimeOut < 5) Then
          ' Values under 5 are taken as seconds and turned into milliseconds, so 3 becomes 3000. A
          ' converted value of 1000 or more is left alone on later loads.
          Main.Network.PingAddressBookEntriesTimeOut = (Main.Network.PingAddressBookEntriesTimeOut * 1000)
        End If
      Catch ex
        ' If there was an error deserialising, then load the default settings.
        Main = New Types.Settings
      End Try

      ' If the file is open, close it now.
      If (fs IsNot Nothing) Then
        ' Closing after the Try releases the reader on both the success and failure paths. fs is
        ' Nothing when the reader constructor itself failed.
        fs.Close()
      End If
    End Sub

    ''' <summary>
    ''' Serialises / Saves the settings XML file.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Shared Sub Save()
      ' Declare variables.
      Dim fs As XmlTextWriter = Nothing
      Dim ser As XmlSerializer
      Dim SerializeEx, OpenEx As Exception

      ' Attempt to create the settings file.
      Try
        ' Creating the writer overwrites the settings file. If that fails, Save reports it and
        ' returns.
        fs = New XmlTextWriter(Locations.File.Settings, Encoding.UTF8)
      Catch OpenEx
        MessageBox.Show("There was an error while trying to save settings:" & vbNewLine & vbTab & OpenEx.Message, "Save Settings Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        If (fs IsNot Nothing) Then
          fs.Close()
        End If
        Return
      End Try

      ser = New XmlSerializer(GetType(Types.Settings))

      ' Setup formatting.
      fs.Formatting = Formatting.Indented
      ' One tab per nesting level.
      fs.Indentation = 1
      fs.IndentChar = vbTab

      ' Save settings.
      Try
        ser.Serialize(fs, Main)
      Catch SerializeEx
        MessageBox.Show("There was an error while trying to save settings:" & vbNewLine & vbTab & SerializeEx.InnerException.Message, "Save Settings Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try

      ' Tidy up the file system.
      fs.Flush()
      ' Flush and Close also run after a serialisation error, so the file keeps whatever was
      ' written before the failure.
      fs.Close()
    End Sub

    Friend Shared Sub Apply(ByVal ignoreMetrics As Boolean)
      ' If the 'ActionFont' object has not been created yet, then create them.
      If (ActionFont Is Nothing) Then
        ' The fonts are created once, on the first call, from the WakeUp button font. Later calls
        ' reuse them, so a later font change on that button is not picked up.
        ActionFont = New Font(Forms.Main.tbrMain_Action_WakeUp.Font, FontStyle.Regular)
        DefaultActionFont = New Font(Forms.Main.tbrMain_Action_WakeUp.Font, FontStyle.Bold)
      End If

      ' Do we need to remember window position and size?
      If Not ignoreMetrics Then
        ' Set the size of the main window.
        If (Common.Settings.Main.WindowMetrics.MainX > 0) Then
          Forms.Main.Left = Common.Settings.Main.WindowMetrics.MainX
        End If
        If (Common.Settings.Main.WindowMetrics.MainY > 0) Then
          Forms.Main.Top = Common.Settings.Main.WindowMetrics.MainY
        End If
        If (Common.Settings.Main.WindowMetrics.MainWidth > 0) Then
          Forms.Main.Width = Common.Settings.Main.WindowMetrics.MainWidth
        End If
        If (Common.Settings.Main.WindowMetrics.MainHeight > 0) Then
          Forms.Main.Height = Common.Settings.Main.WindowMetrics.MainHeight
        End If

        ' Check that the Main window is visible on the end users screen.
        If Not Common.Settings.Main.Network.DoNotRepositionWindow Then
          Dim scr As Screen = System.Windows.Forms.Screen.FromControl(Forms.Main)

          ' Only the top-left corner is tested, against the working area's edges, which on a
          ' secondary monitor do not start at 0.
          If (Forms.Main.Left < scr.WorkingArea.Left) Or (Forms.Main.Left > scr.WorkingArea.Right) Then
            ' Centres the window horizontally in the working area; a 1920 wide area at 0 and an
            ' 800 wide window give Left 560.
            Forms.Main.Left = scr.WorkingArea.Left + (scr.WorkingArea.Width \ 2) - (Forms.Main.Width \ 2)
          End If

          If (Forms.Main.Top < scr.WorkingArea.Top) Or (Forms.Main.Top > scr.WorkingArea.Bottom) Then
            Forms.Main.Top = scr.WorkingArea.Top + (scr.WorkingArea.Height \ 2) - (Forms.Main.Height \ 2)
          End If
        End If
      End If

      ' Set the toolbar style.
      Select Case Common.Settings.Main.Network.ToolbarStyle
        Case Enumerations.ToolbarStyle.Professional
          Forms.Main.tbrMain.RenderMode = ToolStripRenderMode.Professional
          Forms.Main.ctxAddressBook.RenderMode = ToolStripRenderMode.Professional
          Forms.Main.ctxNotifyIcon.RenderMode = ToolStripRenderMode.Professional
          Forms.Main.ctxSendAction.RenderMode = ToolStripRenderMode.Professional
        Case Enumerations.ToolbarStyle.System
          Forms.Main.tbrMain.RenderMode = ToolStripRenderMode.System
          Forms.Main.ctxAddressBook.RenderMode = ToolStripRenderMode.System
          Forms.Main.ctxNotifyIcon.RenderMode = ToolStripRenderMode.System
          Forms.Main.ctxSendAction.RenderMode = ToolStripRenderMode.System
        Case Enumerations.ToolbarStyle.Silver
          ' Assigning Renderer switches each strip to custom rendering. One new renderer is shared
          ' by all four strips.
          CurrentRenderer = New ToolStripProfessionalRenderer(New Renderers.Silver)
          Forms.Main.tbrMain.Renderer = CurrentRenderer
          Forms.Main.ctxAddressBook.Renderer = CurrentRenderer
          Forms.Main.ctxNotifyIcon.Renderer = CurrentRenderer
          Forms.Main.ctxSendAction.Renderer = CurrentRenderer
        Case Enumerations.ToolbarStyle.Chrome
          CurrentRenderer = New ToolStripProfessionalRenderer(New Renderers.Chrome)
          Forms.Main.tbrMain.Renderer = CurrentRenderer
          Forms.Main.ctxAddressBook.Renderer = CurrentRenderer
          Forms.Main.ctxNotifyIcon.Renderer = CurrentRenderer
          Forms.Main.ctxSendAction.Renderer = CurrentRenderer
      End Select

      ' Set the font styles.
      Dim itm As ToolStripItem
      For Each itm In Forms.Main.tbrMain_Action.DropDownItems
        If TypeOf itm Is ToolStripMenuItem Then
          ' Tag must hold a String or Nothing, as DirectCast throws on any other type. The item
          ' whose Tag matches the default action name is shown in bold.
          If DirectCast(itm.Tag, String) <> Common.Settings.Main.Network.DefaultAction.ToString Then
            itm.Font = ActionFont
          Else
            itm.Font = DefaultActionFont
            ' The tooltip is only rewritten when a matching item exists.
            Forms.Main.tbrMain_Action.ToolTipText = "Click button to " & Common.Settings.Main.Network.DefaultAction.ToString.ToUpper & " the selected devices, or use the right-most arrow for other actions ..."
          End If
        End If
      Next

      ' Set the visibility of the seperators.
      Forms.Main.tbrMain_Action_Custom.Visible = Common.Settings.Main.Network.ShowCustomActionsMenu
      Forms.Main.tbrMain_Action_Seperator2.Visible = Common.Settings.Main.Network.ShowCustomActionsMenu

      ' Set the visibility of other menu items.
      Forms.Main.tbrMain_MinimiseToTray.Visible = Common.Settings.Main.Network.ShowMinimiseToTrayButton

      ' Update the custom action menu state.
      Gui.UpdateCustomActionsAddressBookState()

      ' Setup the ping timers incase any changes were made.
      Core.Ping.SetupTimer(Common.Settings.Main.Network.PingAddressBookEntriesInterval)
      ' The timer interval is reset on every apply. The timer is started here only when pinging is
      ' enabled.
      If (Common.Settings.Main.Network.PingAddressBookEntries) Then
        Core.Ping.StartTimer()
      End If
    End Sub

    Friend Shared Sub PopulateDefaultColumns()
      ' Add the columns to the collection.
      AddColumnItem("name", "Name", 100, True, "The name of this entry.")
      AddColumnItem("ip", "IP", 100, True, "The IP address of this entry.")
      AddColumnItem("port", "Port", 60, False, "The port of this entry.")
      AddColumnItem("status", "Status", 122, True, "The status or last action for this entry.")
      AddColumnItem("notes", "Notes", 122, False, "General notes.")
      AddColumnItem("broadcastaddress", "Broadcast Address", 100, False, "The Broadcast address.")
      AddColumnItem("macid", "MAC ID", 100, False, "The MAC-ID. Required for waking up the entry.")
      AddColumnItem("domain", "Domain", 100, False, "Domain used in conjunction with Message sending.")
      AddColumnItem("autoping", "Auto Ping", 60, False, "If True, the entry will be auto-pinged for status.")
    End Sub

    Private Shared Sub AddColumnItem(ByVal name As String, ByVal text As String, ByVal width As Integer, ByVal visible As Boolean, ByVal description As String)
      Dim c As BiQubic.Controls.Column = New BiQubic.Controls.Column(name, text, width, visible, True, description)
      Forms.Main.ce.DefaultColumns.Add(c)
    End Sub

#End Region

  End Class
End Namespace
