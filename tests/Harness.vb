Imports System.Threading
Imports System.Collections.Concurrent
Imports WakeOnLanEX.Common

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one long-lived UI thread, in data folders of its own, and drives the
''' program's forms and message boxes the way a user would.
''' </summary>
Friend Module Harness

    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    ''' <summary>The watchers a test started; whatever is left of them stops when it ends.</summary>
    Private ReadOnly Watchers As New List(Of System.Windows.Forms.Timer)

    ''' <summary>Runs the body on the UI thread and rethrows what it threw.</summary>
    Friend Sub OnUi(ByVal body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                      For Each item As Action In Work.GetConsumingEnumerable()
                                          item()
                                      Next
                                  End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             Watchers.ForEach(Sub(t) t.Dispose())
                             Watchers.Clear()
                             For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                 f.Close()
                             Next
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Fresh profile and program folders; returns the profile (data) folder.</summary>
    Friend Function NewDataFolders() As String
        Dim root As String = Path.Combine(Path.GetTempPath(), "wolex-tests", Guid.NewGuid().ToString("N"))
        Locations.Path.Application = Path.Combine(root, "program")
        Locations.Path.ApplicationDataOriginal = Path.Combine(root, "profile")
        Directory.CreateDirectory(Locations.Path.Application)
        Directory.CreateDirectory(Locations.Path.ApplicationDataOriginal)
        Locations.CheckPortableMode()
        Return Locations.Path.ApplicationDataOriginal
    End Function

    ''' <summary>
    ''' Writes Settings.xml (pinging off unless the test turns it on) and an address book, then
    ''' opens the main form as the program does.
    ''' </summary>
    Friend Function StartMain(ByVal entries As IEnumerable(Of Types.AddressBookEntry), Optional ByVal configure As Action(Of Types.SettingsClasses.Network) = Nothing) As Forms.Main
        NewDataFolders()
        Settings.Main = New Types.Settings
        Settings.DoNotSaveSettingsOnExit = False
        Settings.Main.Network.PingAddressBookEntries = False
        If configure IsNot Nothing Then configure(Settings.Main.Network)
        Settings.Save()
        Helpers.File.Save(entries.ToList(), Locations.File.AddressBook)
        If File.Exists(Locations.File.CustomActions) Then File.Delete(Locations.File.CustomActions)
        ' The program's own main form is the default instance, which Core reaches as Forms.Main.
        Dim main As Forms.Main = Global.WakeOnLanEX.My.MyProject.Forms.Main
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Friend Function Entry(ByVal name As String, Optional ByVal ip As String = "", Optional ByVal checked As Boolean = False) As Types.AddressBookEntry
        Return New Types.AddressBookEntry With {.Name = name, .IP = ip, .IsChecked = checked, .MacID = "00-1A-2B-3C-4D-5E"}
    End Function

    Friend Function Row(ByVal main As Forms.Main, ByVal name As String) As ListViewItem
        Return main.lvwAddressBook.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name)
    End Function

    Friend Function Status(ByVal main As Forms.Main, ByVal name As String) As String
        Return Row(main, name).SubItems("status").Text
    End Function

    ''' <summary>A fresh log for the Shutdown.exe and Net.exe stand-ins, read back as its lines.</summary>
    Friend Function StubLog() As Func(Of String())
        Dim log As String = Path.Combine(Path.GetTempPath(), "wolex-tests", Guid.NewGuid().ToString("N") & ".log")
        Directory.CreateDirectory(Path.GetDirectoryName(log))
        Environment.SetEnvironmentVariable("WOLEX_STUB_LOG", log)
        Return Function() If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    ''' <summary>The address book as the program saved it in the data folder.</summary>
    Friend Function SavedBook() As List(Of Types.AddressBookEntry)
        Return Helpers.File.Load(Of List(Of Types.AddressBookEntry))(Locations.File.AddressBook)
    End Function

    ''' <summary>The program's ping timer, which Core.Ping keeps to itself.</summary>
    Friend Function PingTimer() As Timers.Timer
        Return DirectCast(GetType(Core.Ping).GetField("_PingTimer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), Timers.Timer)
    End Function

    ''' <summary>Pumps messages until the condition holds or the time runs out.</summary>
    Friend Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > limit Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Acts on the next form of type T (a modal one too) once it is shown.</summary>
    Friend Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        WhenShown(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Sub

    ''' <summary>Answers the next message boxes in turn with these results; returns their captions.</summary>
    Friend Function AnswerMessageBoxes(ByVal ParamArray answers As DialogResult()) As List(Of String)
        Dim captions As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        Watchers.Add(timer)
        AddHandler timer.Tick, Sub()
                                   Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm" AndAlso Not answered.Contains(f))
                                   If box Is Nothing Then Return
                                   answered.Add(box)
                                   captions.Add(box.Text)
                                   box.DialogResult = answers(captions.Count - 1)
                                   If captions.Count = answers.Length Then timer.Stop()
                               End Sub
        timer.Start()
        Return captions
    End Function

    ''' <summary>Acts on the next shown form that matches, a modal one too.</summary>
    Friend Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        Watchers.Add(timer)
        AddHandler timer.Tick, Sub()
                                   Dim found As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso match(f))
                                   If found Is Nothing Then Return
                                   timer.Stop()
                                   timer.Dispose()
                                   act(found)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Raises a control's event as a user's click or key would, through its protected On... method.</summary>
    Friend Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

End Module
