Imports WakeOnLanEX.Common

Public Class CustomActionTests

    <Fact>
    Public Sub ActionsMadeInTheEditorReachBothMenusAndRunWithTheEntrysValues()
        OnUi(Sub()
                 ' StartMain makes fresh folders of its own, so this folder only holds the script
                 ' and its record, apart from the data folder the program then uses.
                 Dim folder As String = NewDataFolders()
                 Dim record As String = Path.Combine(folder, "record.txt")
                 Dim script As String = Path.Combine(folder, "record.sh")
                 ' The shell script appends one line per run to record.txt, holding all its
                 ' arguments joined by spaces.
                 File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & record & """" & vbLf)
                 ' Made executable and waited on, so the action can start it directly as its
                 ' Filename.
                 Process.Start("chmod", "+x """ & script & """").WaitForExit()
                 ' Only Alpha is checked; the Ctrl+1 run below must touch Alpha alone and leave
                 ' Beta at Ready.
                 Dim main As Forms.Main = StartMain({Entry("Alpha", "10.0.0.1", checked:=True), Entry("Beta", "10.0.0.2")})

                 ' The editor is modal, so this handler is queued before the toolbar click. Each
                 ' Add selects the new action in the grid. Missing points at a file that does not
                 ' exist, and Record is moved above it before Button2 saves.
                 WhenShown(Of Forms.CustomActionEditor)(Sub(editor)
                                                            editor.cmdAdd.PerformClick()
                                                            Dim missing As Types.CustomAction = DirectCast(editor.prpGrid.SelectedObject, Types.CustomAction)
                                                            missing.Name = "Missing"
                                                            missing.Filename = Path.Combine(folder, "no-such-program")
                                                            editor.cmdAdd.PerformClick()
                                                            Dim recorder As Types.CustomAction = DirectCast(editor.prpGrid.SelectedObject, Types.CustomAction)
                                                            recorder.Name = "Record"
                                                            recorder.Filename = script
                                                            recorder.Parameters = "%name %ip %macid %port"
                                                            Assert.True(editor.cmdMoveToTop.Enabled)
                                                            editor.cmdMoveToTop.PerformClick()
                                                            editor.graBottom.Button2.PerformClick()
                                                        End Sub)
                 main.tbrMain_CustomActions.PerformClick()
                 Assert.Null(Common.Forms.CustomList)
                 ' The saved file keeps the edited order, with Record before Missing.
                 Assert.Equal({"Record", "Missing"}, Helpers.File.Load(Of List(Of Types.CustomAction))(Locations.File.CustomActions).Select(Function(a) a.Name).ToArray())
                 Dim toolbarItem As ToolStripMenuItem = DirectCast(main.tbrMain_Action_Custom.DropDownItems(0), ToolStripMenuItem)
                 Assert.Equal("Record", toolbarItem.Text)
                 ' The first action in the list gets Ctrl+1 on the toolbar menu.
                 Assert.True(toolbarItem.ShortcutKeys = (Keys.Control Or Keys.D1))
                 Assert.Equal({"Record", "Missing"}, main.ctxAddressBook_Custom.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())

                 ' An edit made in the grid and then cancelled changes neither the saved file nor the action that runs.
                 Dim saved As String = File.ReadAllText(Locations.File.CustomActions)
                 ' Button1 closes the editor without saving; the Parameters change is made
                 ' straight on the grid's object.
                 WhenShown(Of Forms.CustomActionEditor)(Sub(editor)
                                                            DirectCast(editor.prpGrid.SelectedObject, Types.CustomAction).Parameters = "changed"
                                                            editor.graBottom.Button1.PerformClick()
                                                        End Sub)
                 main.tbrMain_CustomActions.PerformClick()
                 Assert.Equal(saved, File.ReadAllText(Locations.File.CustomActions))

                 ' Ctrl+1, as the form's key handling receives it.
                 Dim keyMessage As Message = Message.Create(main.lvwAddressBook.Handle, &H100, IntPtr.Zero, IntPtr.Zero)
                 ' ProcessCmdKey is protected on Form, so it is reached by reflection; &H100 is
                 ' WM_KEYDOWN, and the key data is Ctrl+1.
                 GetType(Form).GetMethod("ProcessCmdKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(main, New Object() {keyMessage, Keys.Control Or Keys.D1})
                 ' The script runs as its own process, so messages are pumped until its record
                 ' appears.
                 Assert.True(WaitFor(Function() File.Exists(record)))
                 ' There is one line only, and it holds the saved parameters: the cancelled
                 ' "changed" was not used, and only Alpha ran.
                 Assert.Equal({"Alpha 10.0.0.1 00-1A-2B-3C-4D-5E 7"}, File.ReadAllLines(record))
                 Assert.Equal("Action Record completed.", Status(main, "Alpha"))
                 Assert.Equal("Ready.", Status(main, "Beta"))

                 Row(main, "Beta").Selected = True
                 ' Item 1 of the context menu is Missing. It runs on the selected Beta and reports
                 ' the missing program in Beta's status, while Alpha's earlier result stays.
                 main.ctxAddressBook_Custom.DropDownItems(1).PerformClick()
                 Assert.Equal("Missing application missing.", Status(main, "Beta"))
                 Assert.Equal("Action Record completed.", Status(main, "Alpha"))
             End Sub)
    End Sub

End Class
