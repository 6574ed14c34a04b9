Imports deleter

''' <summary>
''' Scenarios of choosing, reviewing and shredding files. Those that end the program run in a child
''' process, whose empty output shows that the program stopped before "still running".
''' </summary>
Public Class ShredTests

    Private Function Drop(ByVal form As Launcher, ByVal ParamArray paths() As String) As DragEventArgs
        ' One DragEventArgs serves both calls, so the Effect set by OnDragEnter is the one
        ' OnDragDrop sees.
        Dim args As New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        CallPrivate(form.Panel8, "OnDragEnter", args)
        CallPrivate(form.Panel8, "OnDragDrop", args)
        Return args
    End Function

    Private Function Listed(ByVal box As ListBox) As String()
        Return box.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub ChooseFilesListsSeveralFilesForReview()
        Fresh()
        Dim folder As String = Scratch()
        Dim a As String = MakeFile(folder, "a.txt", 1)
        Dim b As String = MakeFile(folder, "b.txt", 1)
        MakeFile(folder, "c.txt", 1)
        Dim form As Launcher = OpenStartPanel()
        WhenDialogOpens(Sub(dialog)
                            ' The file name box is the editable ComboBox. A folder typed there and
                            ' opened navigates into it; the two quoted names then select both
                            ' files, leaving c.txt out.
                            Dim name As ComboBox = Controls(Of ComboBox)(dialog).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                            Dim open As Button = Controls(Of Button)(dialog).First(Function(c) c.Text = "Open")
                            name.Text = folder
                            open.PerformClick()
                            name.Text = """a.txt"" ""b.txt"""
                            open.PerformClick()
                        End Sub)
        form.Button1.PerformClick()
        Assert.True(form.Panel3.Visible)
        Assert.Equal({a, b}, Listed(form.ListBox3))
    End Sub

    <Fact>
    Public Sub ChooseFolderListsEveryFileBeneathAndTheFolder()
        Fresh()
        Dim folder As String = Scratch()
        Dim nested As String = MakeFile(folder, Path.Combine("n", "m", "q.txt"), 2)
        Dim form As Launcher = OpenStartPanel()
        WhenDialogOpens(Sub(dialog)
                            Dim tree As TreeView = Controls(Of TreeView)(dialog).First()
                            ' The tree's private parentDialog field gives the FolderBrowserDialog
                            ' itself, so SelectedPath can be set without walking the tree.
                            Dim chooser As FolderBrowserDialog = tree.GetType().GetField("parentDialog", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(tree)
                            chooser.SelectedPath = folder
                            Controls(Of Button)(dialog).First(Function(c) c.Text = "OK").PerformClick()
                        End Sub)
        form.Button10.PerformClick()
        Assert.True(form.Panel3.Visible)
        ' Only files go to ListBox1 and only the chosen folder goes to ListBox2; the folders n and
        ' m between them are not listed.
        Assert.Equal({nested}, Listed(form.ListBox1))
        Assert.Equal({folder}, Listed(form.ListBox2))
    End Sub

    <Fact>
    Public Sub DropShowsHintAndListsFilesAndFoldersThenBackGoesToStartWithoutReview()
        Fresh()
        ' With the review step off, a drop goes straight to the options panel, Panel4, and Back
        ' then returns to the start panel.
        net3protocol.net3saveSet("Settings", "DontShowReviewStep", "Yes")
        Dim folder As String = Scratch()
        Dim a As String = MakeFile(folder, "a.txt", 1)
        Dim nested As String = MakeFile(folder, Path.Combine("sub", "d.txt"), 1)
        Dim form As Launcher = OpenStartPanel()
        Dim args As New DragEventArgs(New DataObject(DataFormats.FileDrop, {a, Path.Combine(folder, "sub")}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        CallPrivate(form.Panel8, "OnDragEnter", args)
        Assert.Equal(DragDropEffects.All, args.Effect)
        Assert.Equal("Drop now!", form.Label20.Text)
        CallPrivate(form.Panel8, "OnDragLeave", EventArgs.Empty)
        Assert.Equal("", form.Label20.Text)
        CallPrivate(form.Panel8, "OnDragDrop", args)
        Assert.True(form.Panel4.Visible)
        Assert.Equal({a, nested}, Listed(form.ListBox1))
        Assert.Equal({Path.Combine(folder, "sub")}, Listed(form.ListBox2))
        form.Button4.PerformClick()
        Assert.True(form.Panel1.Visible)
    End Sub

    Private Shared Function OptionsFromCommandLine() As Launcher
        Dim form As New Launcher()
        form.Show()
        ' Reviewed waits for the command-line scan to reach the review panel; Button2 then moves
        ' on to the options.
        Reviewed(form).Button2.PerformClick()
        Return form
    End Function

    Public Shared Sub CommandLineChild()
        Dim form As New Launcher()
        form.Show()
        ' True means the scanning panel is showing while the command-line paths are scanned.
        Console.WriteLine(form.Panel2.Visible)
        Console.WriteLine(String.Join("|", Reviewed(form).ListBox3.Items.Cast(Of String)))
    End Sub

    Public Shared Sub QuitWhenDoneChild()
        Dim form As Launcher = OptionsFromCommandLine()
        form.CheckBox1.Checked = True
        ' With CheckBox1 ticked, the process is expected to end after deleting, so "still running"
        ' never prints.
        form.Button5.PerformClick()
        Console.WriteLine("still running")
    End Sub

    Public Shared Sub StopChild()
        Dim form As Launcher = OptionsFromCommandLine()
        form.CheckBox7.Checked = False
        ' CheckBox13 is ticked before starting; the test expects the first file shredded and the
        ' second kept.
        form.CheckBox13.Checked = True
        form.Button5.PerformClick()
        Console.WriteLine("still running")
    End Sub

    Public Shared Sub ExitDoneChild()
        Dim form As Launcher = OptionsFromCommandLine()
        form.Button5.PerformClick()
        ' Unticking CheckBox11 before Button7 stores ShowHelpToolTips as "No", which the test
        ' checks.
        form.CheckBox11.Checked = False
        form.Button7.PerformClick()
        Console.WriteLine("still running")
    End Sub

    Public Shared Sub ExitErrorsChild()
        Dim form As Launcher = OptionsFromCommandLine()
        ' FileShare.None keeps the file locked through the delete, so the delete fails and the
        ' errors panel, Panel7, shows; Button12 then ends the process.
        Using held As New FileStream(Environment.GetCommandLineArgs()(1), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            form.Button5.PerformClick()
        End Using
        Console.WriteLine(form.Panel7.Visible)
        form.Button12.PerformClick()
        Console.WriteLine("still running")
    End Sub

    <Fact>
    Public Sub StopBoxQuitWhenDoneAndExitButtonsEndTheProcess()
        Dim folder As String = Scratch()
        Dim a As String = MakeFile(folder, "a.txt", 10)
        ' The settings are removed before each child so that a setting saved by one, such as
        ' CheckBox1, does not change the next.
        Fresh()
        Assert.Equal("", RunChild("ShredTests.QuitWhenDoneChild", a).Item2)
        Assert.False(File.Exists(a))

        Dim b As String = MakeFile(folder, "b.txt", 10)
        Dim c As String = MakeFile(folder, "c.txt", 10)
        Fresh()
        Assert.Equal("", RunChild("ShredTests.StopChild", b, c).Item2)
        Assert.False(File.Exists(b))
        Assert.True(File.Exists(c))

        Fresh()
        Assert.Equal("", RunChild("ShredTests.ExitDoneChild", c).Item2)
        Assert.False(File.Exists(c))
        Assert.Equal("No", net3protocol.net3getSet("Settings", "ShowHelpToolTips"))

        Dim d As String = MakeFile(folder, "d.txt", 10)
        Fresh()
        Assert.Equal("True", RunChild("ShredTests.ExitErrorsChild", d).Item2.Trim())
        Assert.True(File.Exists(d))
    End Sub

    <Fact>
    Public Sub CommandLinePathsAreScannedThenReviewed()
        Fresh()
        Dim folder As String = Scratch()
        Dim a As String = MakeFile(folder, "a.txt", 1)
        Dim nested As String = MakeFile(folder, Path.Combine("sub", "d.txt"), 1)
        Dim result = RunChild("ShredTests.CommandLineChild", a, Path.Combine(folder, "sub"))
        ' Carriage returns are removed before comparing, so either line ending matches.
        Assert.Equal("True" & vbLf & a & "|" & nested & "|" & Path.Combine(folder, "sub") & " *.*" & vbLf, result.Item2.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub ReviewCountsClearsAddsMoreAndContinues()
        Fresh()
        Dim folder As String = Scratch()
        Dim a As String = MakeFile(folder, "a.txt", 5)
        Dim nested As String = MakeFile(folder, Path.Combine("sub", "d.txt"), 3)
        Dim form As Launcher = OpenStartPanel()
        Drop(form, a, Path.Combine(folder, "sub"))
        Assert.True(form.Panel3.Visible)
        ' The sizes add up as 5 + 3 = 8 bytes; the dropped folder counts as one folder and the
        ' file inside it as a file.
        Assert.Equal("files: 2" & vbCrLf & "folders: 1" & vbCrLf & "total size (bytes): 8", form.Label14.Text)
        Assert.Equal({a, nested, Path.Combine(folder, "sub") & " *.*"}, Listed(form.ListBox3))
        form.Button2.PerformClick()
        Assert.True(form.Panel4.Visible)
        ' With the review step shown, Back from the options returns to review, Panel3, not to the
        ' start panel.
        form.Button4.PerformClick()
        Assert.True(form.Panel3.Visible)

        AdminFlag.SetValue(form, True)
        ' Button11 clears all three lists, the summary and the administrator flag together.
        form.Button11.PerformClick()
        Assert.Empty(Listed(form.ListBox1))
        Assert.Empty(Listed(form.ListBox2))
        Assert.Empty(Listed(form.ListBox3))
        Assert.Equal("", form.Label14.Text)
        Assert.False(AdminFlag.GetValue(form))
        ' Continuing with nothing listed keeps the review panel showing.
        form.Button2.PerformClick()
        Assert.True(form.Panel3.Visible)
        form.Button9.PerformClick()
        Assert.True(form.Panel1.Visible)
        Drop(form, a)
        ' After the clear, the counts start over: one file of 5 bytes.
        Assert.Equal("files: 1" & vbCrLf & "folders: 0" & vbCrLf & "total size (bytes): 5", form.Label14.Text)
    End Sub

    <Fact>
    Public Sub DeleteShredsFilesThenFoldersAndShowsDone()
        Fresh()
        Dim folder As String = Scratch()
        Dim a As String = MakeFile(folder, "a.txt", 1000)
        Dim readOnlyFile As String = MakeFile(folder, "ro.txt", 10)
        File.SetAttributes(readOnlyFile, FileAttributes.ReadOnly)
        MakeFile(folder, Path.Combine("sub", "deep", "d.txt"), 10)
        Dim form As Launcher = OpenStartPanel()
        Drop(form, a, readOnlyFile, Path.Combine(folder, "sub"))
        form.Button2.PerformClick()
        form.CheckBox6.Checked = True
        form.CheckBox10.Checked = True
        form.Button5.PerformClick()
        Assert.Equal("", form.errorsList.Text)
        Assert.True(form.Panel6.Visible)
        ' Progress ends full. The read-only file and the nested folders are removed too, leaving
        ' the scratch folder empty.
        Assert.Equal({4, 4}, {form.ProgressBar1.Value, form.ProgressBar1.Maximum})
        Assert.Empty(Directory.GetFileSystemEntries(folder))
        ' The ticked CheckBox6 and CheckBox10 come back from the registry as these two settings.
        Assert.Equal("Yes", net3protocol.net3getSet("Settings", "WriteRandomCharactersToRandomPlaces"))
        Assert.Equal("Yes", net3protocol.net3getSet("Settings", "ChangeFileDatesToPast"))
    End Sub

    <Fact>
    Public Sub BusyFileIsLoggedWhileTheOthersAreDeleted()
        Fresh()
        Dim folder As String = Scratch()
        Dim busy As String = MakeFile(folder, "busy.txt", 10)
        Dim other As String = MakeFile(folder, "other.txt", 10)
        Dim form As Launcher = OpenStartPanel()
        Drop(form, busy, other)
        form.Button2.PerformClick()
        Using held As New FileStream(busy, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            form.Button5.PerformClick()
        End Using
        Assert.True(form.Panel7.Visible)
        ' Each error line starts with the path and " = "; the other file is still deleted.
        Assert.StartsWith(busy & " = ", form.errorsList.Text)
        Assert.True(File.Exists(busy))
        Assert.False(File.Exists(other))
    End Sub

    <Fact>
    Public Sub InvertedSettingsComeBackAsSaved()
        Fresh()
        Dim form As Launcher = OpenLauncher()
        Dim boxes() As CheckBox = {form.CheckBox1, form.CheckBox3, form.CheckBox4, form.CheckBox6, form.CheckBox7, form.CheckBox8, form.CheckBox10, form.CheckBox11, form.CheckBox12}
        ' These are the defaults on a first start; every box is flipped and saved, and a new
        ' Launcher must read back the flipped states.
        Assert.Equal({False, True, True, False, True, False, False, True, False}, boxes.Select(Function(c) c.Checked))
        For Each box As CheckBox In boxes
            box.Checked = Not box.Checked
        Next
        form.ComboBox1.Text = "75"
        form.ComboBox2.Text = "3"
        form.ComboBox3.Text = "7"
        form.ComboBox4.Text = "Gutmann method"
        ' saveSettings is private, so it is called directly through reflection.
        CallPrivate(form, "saveSettings")
        Dim again As Launcher = OpenLauncher()
        Assert.Equal({True, False, False, True, False, True, True, False, True}, {again.CheckBox1, again.CheckBox3, again.CheckBox4, again.CheckBox6, again.CheckBox7, again.CheckBox8, again.CheckBox10, again.CheckBox11, again.CheckBox12}.Select(Function(c) c.Checked))
        Assert.Equal({"75", "3", "7", "Gutmann method"}, {again.ComboBox1.Text, again.ComboBox2.Text, again.ComboBox3.Text, again.ComboBox4.Text})
    End Sub

    <Fact>
    Public Sub EachOverwritePassGrowsTheFileWithLetters()
        Fresh()
        ' Level 2 on a 1000-byte file is expected to leave 2560 bytes, all capital letters A to Z
        ' (65 to 90).
        net3protocol.net3saveSet("Settings", "OverwriteContent-Level", "2")
        Dim filePath As String = MakeFile(Scratch(), "a.bin", 1000)
        CallPrivate(OpenLauncher(), "overwriteFile", filePath)
        Dim bytes() As Byte = File.ReadAllBytes(filePath)
        Assert.Equal(2560, bytes.Length)
        Assert.All(bytes, Sub(b) Assert.InRange(b, CByte(65), CByte(90)))
    End Sub

    Public Shared Sub StopRandomWritesChild()
        Dim form As Launcher = OpenLauncher()
        Dim stopBox As New Timer()
        ' A WinForms Timer ticks only while messages are pumped, so it can tick CheckBox13 only
        ' while randomWriteToFile is pumping them; the test expects that tick to end the process
        ' with code 0 and no output.
        stopBox.Interval = 1
        AddHandler stopBox.Tick, Sub() form.CheckBox13.Checked = True
        stopBox.Start()
        CallPrivate(form, "randomWriteToFile", Environment.GetCommandLineArgs()(1))
        Console.WriteLine("still running")
    End Sub

    <Fact>
    Public Sub RandomWritesStayBetweenAtSignAndZAndReachPastTwoGigabytes()
        Fresh()
        ' Level 500 on a 1000-byte zero-filled file: every byte that is nonzero afterwards must
        ' lie in 64 to 90, "@" to "Z".
        net3protocol.net3saveSet("Settings", "WriteRandomCharactersToRandomPlaces-Level", "500")
        Dim filePath As String = MakeFile(Scratch(), "a.bin", 1000)
        CallPrivate(OpenLauncher(), "randomWriteToFile", filePath)
        Dim written = File.ReadAllBytes(filePath).Where(Function(b) b <> 0)
        Assert.NotEmpty(written)
        Assert.All(written, Sub(b) Assert.InRange(b, CByte(64), CByte(90)))

        net3protocol.net3saveSet("Settings", "WriteRandomCharactersToRandomPlaces-Level", "1")
        Dim big As String = Path.Combine(Scratch(), "big.bin")
        Using sparse As New FileStream(big, FileMode.CreateNew)
            ' 4100 MiB is 4,299,161,600 bytes, well past Int32.MaxValue (2,147,483,647); the L
            ' suffix keeps the product a Long, since as an Integer it would overflow.
            sparse.SetLength(4100L * 1024 * 1024)
        End Using
        Try
            Assert.Equal(Tuple.Create(0, ""), RunChild("ShredTests.StopRandomWritesChild", big))
        Finally
            File.Delete(big)
        End Try
    End Sub

    <Fact>
    Public Sub RandomNameKeepsTheLength()
        ' A length of 11 is requested, and exactly 11 characters from A to Z and 0 to 9 are
        ' expected.
        Dim name As String = CallPrivate(OpenLauncher(), "generateRandomName", 11)
        Assert.Matches("^[A-Z0-9]{11}$", name)
    End Sub

End Class
