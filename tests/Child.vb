Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers of the tests. Started as "mono Tests.exe" with CHILD=Class.Method, this program runs
''' that shared method in a process of its own, whose command line has no arguments (as the
''' program's plain start) and which the program's End may stop.
''' </summary>
Public Module Child

    Public Const SettingsKey As String = "Software\Secure File Delete 1"
    Public ReadOnly ListedFile As String = Path.Combine(Path.GetTempPath(), "deleter-tests-listed.txt")

    Public Sub Main()
        Dim name As String = Environment.GetEnvironmentVariable("CHILD")
        Dim dot As Integer = name.LastIndexOf(".")
        Type.GetType("Tests." & name.Substring(0, dot)).GetMethod(name.Substring(dot + 1)).Invoke(Nothing, Nothing)
    End Sub

    ''' <summary>Runs CHILD=method in a new process and returns its exit code and output.</summary>
    Public Function RunChild(ByVal method As String, ByVal ParamArray args() As String) As Tuple(Of Integer, String)
        Flush(Registry.CurrentUser.OpenSubKey("Software"))
        Dim info As New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """ " & String.Join(" ", args.Select(Function(a) """" & a & """")))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.EnvironmentVariables("CHILD") = method
        info.EnvironmentVariables("LISTED") = ListedFile
        Dim p As Process = Process.Start(info)
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return Tuple.Create(p.ExitCode, output)
    End Function

    ''' <summary>A registry value as a new process reads it; this one keeps what it read before.</summary>
    Public Function Stored(ByVal key As String, ByVal name As String) As String
        Return RunChild("Child.StoredChild", key, name).Item2.TrimEnd()
    End Function

    Public Sub StoredChild()
        Console.WriteLine(Registry.GetValue(Environment.GetCommandLineArgs()(1), Environment.GetCommandLineArgs()(2), "missing"))
    End Sub

    ''' <summary>Mono keeps registry writes in memory for a while; a child must see them now.</summary>
    Private Sub Flush(ByVal key As RegistryKey)
        key.Flush()
        For Each name As String In key.GetSubKeyNames()
            Flush(key.OpenSubKey(name))
        Next
    End Sub

    ''' <summary>Removes the program's settings, as on a first start.</summary>
    Public Sub Fresh()
        Registry.CurrentUser.DeleteSubKeyTree(SettingsKey, False)
    End Sub

    ''' <summary>
    ''' Opens Launcher in the test process. The runner's own arguments make Load show the scanning
    ''' panel and start startScanning; the timer is stopped so nothing of the runner is listed.
    ''' </summary>
    Public Function OpenLauncher() As deleter.Launcher
        Dim form As New deleter.Launcher()
        form.Show()
        form.startScanning.Enabled = False
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Calls a private member of the form, as its own code does.</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    ''' <summary>Launcher's flag for listed paths that need an administrator.</summary>
    Public ReadOnly AdminFlag As FieldInfo = GetType(deleter.Launcher).GetField("someFilesMayRequireAdminPrivileges", BindingFlags.Instance Or BindingFlags.NonPublic)

    ''' <summary>Answers the next dialog that opens over the form, as a user would.</summary>
    Public Sub WhenDialogOpens(ByVal answer As Action(Of Form))
        Dim t As New Timer()
        t.Interval = 300
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If Not TypeOf f Is deleter.Launcher AndAlso Not TypeOf f Is deleter.FloatingPanel AndAlso f.Visible Then
                                       t.Stop()
                                       answer(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Presses the dialog's button with that text.</summary>
    Public Sub Press(ByVal dialog As Form, ByVal text As String)
        Controls(Of Button)(dialog).First(Function(c) c.Text.Replace("&", "") = text).PerformClick()
    End Sub

    ''' <summary>All controls of type T beneath root.</summary>
    Public Function Controls(Of T As Control)(ByVal root As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In root.Controls
            If TypeOf c Is T Then found.Add(c)
            found.AddRange(Controls(Of T)(c))
        Next
        Return found
    End Function

    ''' <summary>In a child: the form once its command line is scanned and the review panel shows.</summary>
    Public Function Reviewed(ByVal form As deleter.Launcher) As deleter.Launcher
        Dim until As Date = Now.AddSeconds(20)
        Do While Not form.Panel3.Visible And Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return form
    End Function

    ''' <summary>Launcher on its start panel, as a plain start without the welcome shows it.</summary>
    Public Function OpenStartPanel() As deleter.Launcher
        Dim form As deleter.Launcher = OpenLauncher()
        deleter.net3protocol.net3panelHide(form.Panel2, form)
        deleter.net3protocol.net3panelShow(form.Panel1, form)
        Return form
    End Function

    Public Function MakeFile(ByVal folder As String, ByVal name As String, ByVal size As Integer) As String
        Dim filePath As String = Path.Combine(folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(filePath))
        File.WriteAllBytes(filePath, New Byte(size - 1) {})
        Return filePath
    End Function

    ''' <summary>A new scratch folder.</summary>
    Public Function Scratch() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Module
