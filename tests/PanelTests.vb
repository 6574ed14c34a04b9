Imports Microsoft.Win32
Imports deleter

''' <summary>
''' Runs the floating panel and hand-over scenarios in separate mono processes through RunChild,
''' because these paths end the program or start a new instance of it.
''' </summary>
Public Class PanelTests

    Private Const RunKey As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"
    Private Const RunValue As String = "Secure File Delete 1 panel"

    ''' <summary>
    ''' In a child started with "panelTransfer" (as the program starts its new instance): writes what
    ''' the review panel lists to the LISTED file.
    ''' </summary>
    Private Shared Function Receiver() As Boolean
        ' Only an instance started with "panelTransfer" takes over here; any other start returns
        ' False, so the calling child goes on with its own steps. Index 1 needs at least one
        ' argument, which every caller supplies.
        If Environment.GetCommandLineArgs()(1) <> "panelTransfer" Then Return False
        Dim form As New Launcher()
        form.Show()
        ' Reviewed waits up to 20 seconds for the review panel; the listed entries are then joined
        ' with "|" so WaitForListed can compare them as one string.
        File.WriteAllText(Environment.GetEnvironmentVariable("LISTED"), String.Join("|", Reviewed(form).ListBox3.Items.Cast(Of String)))
        Return True
    End Function

    Public Shared Sub ReceiverChild()
        Receiver()
    End Sub

    Private Function WaitForListed() As String
        Dim until As Date = Now.AddSeconds(30)
        ' Polls every 100 ms for up to 30 seconds; after a timeout, ReadAllText throws and the
        ' test fails.
        Do Until File.Exists(ListedFile) Or Now > until
            Threading.Thread.Sleep(100)
        Loop
        ' File.Exists can turn true before the receiver has finished writing, so a short pause
        ' comes before the read.
        Threading.Thread.Sleep(200)
        Return File.ReadAllText(ListedFile)
    End Function

    Public Shared Sub PanelChild()
        ' The first plain start shows an alert, which is answered with OK; afterwards
        ' PanelFirstLaunchAlert reads "Was".
        WhenDialogOpens(Sub(dialog) Press(dialog, "OK"))
        Dim form As New Launcher()
        form.Show()
        Dim panel As FloatingPanel = Application.OpenForms.OfType(Of FloatingPanel).Single()
        Console.WriteLine(String.Join(",", form.Visible, panel.Left, panel.Top, panel.Width, panel.Height, panel.TopMost, net3protocol.net3getSet("Settings", "PanelFirstLaunchAlert")))
        ' Moving the panel and then closing it saves the new left edge, which the second run must
        ' restore.
        panel.Left = 77
        panel.Close()
    End Sub

    <Fact>
    Public Sub PanelStartShowsOnlyThePanelWhereItWasLeft()
        Fresh()
        ' The settings are removed only once, so the second child sees the 77 saved by the first
        ' instead of the default 300.
        Assert.Equal("False,300,0,25,25,True,Was", RunChild("PanelTests.PanelChild", "panel").Item2.Trim())
        Assert.Equal("77", net3protocol.net3getSet("Settings", "PanelLeft"))
        Assert.Equal("False,77,0,25,25,True,Was", RunChild("PanelTests.PanelChild", "panel").Item2.Trim())
    End Sub

    Public Shared Sub DropOnPanelChild()
        ' When the program starts its new instance, that instance reruns this method with
        ' "panelTransfer" and only lists the paths.
        If Receiver() Then Return
        Dim panel As New FloatingPanel()
        panel.Show()
        Dim paths() As String = Environment.GetCommandLineArgs().Skip(1).ToArray()
        ' OnDragDrop is protected, so it is reached through reflection with the command-line paths
        ' packed as a FileDrop.
        CallPrivate(panel.Panel1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.All, DragDropEffects.None))
    End Sub

    <Fact>
    Public Sub DropOnPanelHandsTheListToANewInstance()
        Fresh()
        File.Delete(ListedFile)
        ' Marked as already shown, so no first-launch alert blocks the child.
        net3protocol.net3saveSet("Settings", "PanelFirstLaunchAlert", "Was")
        Dim folder As String = Scratch()
        Dim a As String = MakeFile(folder, "a.txt", 1)
        Dim nested As String = MakeFile(folder, Path.Combine("sub", "d.txt"), 1)
        RunChild("PanelTests.DropOnPanelChild", a, Path.Combine(folder, "sub"))
        ' The folder's file is listed before the folder itself, which carries " *.*". The empty
        ' PanelTransfer values show that the new instance consumed them.
        Assert.Equal(a & "|" & nested & "|" & Path.Combine(folder, "sub") & " *.*", WaitForListed())
        Assert.Equal("", net3protocol.net3getSet("PanelTransfer", "Count"))
        Assert.Equal("", net3protocol.net3getSet("PanelTransfer", "1"))
    End Sub

    Public Shared Sub RightClickChild()
        WhenDialogOpens(Sub(dialog)
                            ' Registered inside the first handler, before pressing, so a watcher
                            ' is already running when the second dialog opens.
                            WhenDialogOpens(Sub(second) Press(second, "Yes"))
                            Press(dialog, "Yes")
                        End Sub)
        Dim panel As New FloatingPanel()
        panel.Show()
        CallPrivate(panel.Panel1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        CallPrivate(panel.Panel1, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Console.WriteLine("still running")
    End Sub

    <Fact>
    Public Sub RightClickClosesThePanelAndClearsAutostart()
        Fresh()
        net3protocol.net3saveSet("Settings", "PanelFirstLaunchAlert", "Was")
        Registry.SetValue(RunKey, RunValue, "x panel")
        ' Empty output means the program ended before "still running". Stored reads through a new
        ' process so that the child's registry writes are seen.
        Assert.Equal("", RunChild("PanelTests.RightClickChild").Item2)
        Assert.Equal("", Stored(RunKey, RunValue))
        Assert.Equal("300", Stored("HKEY_CURRENT_USER\" & SettingsKey & "\Settings", "PanelLeft"))
    End Sub

    <Fact>
    Public Sub ShowPanelPreferenceWritesAndDeletesTheAutostartValue()
        Fresh()
        Dim form As Launcher = OpenLauncher()
        ' Button8 is pressed with the preferences panel showing, as when a user applies them.
        net3protocol.net3panelShow(form.Panel0, form)
        form.CheckBox9.Checked = True
        form.Button8.PerformClick()
        Assert.Equal(Application.ExecutablePath & " panel", Registry.GetValue(RunKey, RunValue, Nothing))
        ' A new Launcher reads the stored autostart value back into the box.
        Assert.True(OpenLauncher().CheckBox9.Checked)
        net3protocol.net3panelShow(form.Panel0, form)
        form.CheckBox9.Checked = False
        form.Button8.PerformClick()
        Assert.Null(Registry.GetValue(RunKey, RunValue, Nothing))
        Assert.False(OpenLauncher().CheckBox9.Checked)
    End Sub

    Public Shared Sub ElevateChild()
        If Receiver() Then Return
        Dim form As New Launcher()
        form.Show()
        Reviewed(form).Button2.PerformClick()
        ' As for a path outside the profile while not an administrator (root always is one).
        AdminFlag.SetValue(form, True)
        WhenDialogOpens(Sub(dialog) Press(dialog, "Yes"))
        form.Button5.PerformClick()
        Console.WriteLine("still running")
    End Sub

    <Fact>
    Public Sub DeleteOutsideProfileHandsTheListToAnElevatedInstance()
        Fresh()
        File.Delete(ListedFile)
        Dim folder As String = Scratch()
        Dim a As String = MakeFile(folder, "a.txt", 1)
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        Assert.Equal("", RunChild("PanelTests.ElevateChild", a, Path.Combine(folder, "sub")).Item2)
        ' The list reaches the new instance while a still exists, so the first process deleted
        ' nothing.
        Assert.Equal(a & "|" & Path.Combine(folder, "sub") & " *.*", WaitForListed())
        Assert.True(File.Exists(a))
    End Sub

    <Fact>
    Public Sub TransferWithoutAValidCountListsNothingAndEntriesAreConsumed()
        Fresh()
        Dim a As String = MakeFile(Scratch(), "a.txt", 1)
        net3protocol.net3saveSet("PanelTransfer", "Count", "1")
        net3protocol.net3saveSet("PanelTransfer", "1", a)
        File.Delete(ListedFile)
        ' A valid count of 1 hands over its single entry.
        RunChild("PanelTests.ReceiverChild", "panelTransfer")
        Assert.Equal(a, File.ReadAllText(ListedFile))
        ' The Nothing case relies on the run above having consumed Count; "x" is not a number and
        ' "0" names no entry. For each of these, the test expects no LISTED file at all.
        For Each count As String In {Nothing, "x", "0"}
            File.Delete(ListedFile)
            If count IsNot Nothing Then net3protocol.net3saveSet("PanelTransfer", "Count", count)
            RunChild("PanelTests.ReceiverChild", "panelTransfer")
            Assert.False(File.Exists(ListedFile))
        Next
    End Sub

End Class
