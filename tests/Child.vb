Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Helpers of the tests. Started as "mono Tests.exe" with CHILD=Class.Method, this program runs
''' that shared method in a process of its own, whose command line has no arguments (as the
''' program's plain start) and which the program's End may stop.
''' </summary>
Public Module Child

    Public Const SettingsKey As String = "Software\Secure File Delete 1"

    Public Sub Main()
        Dim name As String = Environment.GetEnvironmentVariable("CHILD")
        Dim dot As Integer = name.LastIndexOf(".")
        Type.GetType("Tests." & name.Substring(0, dot)).GetMethod(name.Substring(dot + 1)).Invoke(Nothing, Nothing)
    End Sub

    ''' <summary>Runs CHILD=method in a new process and returns its exit code and output.</summary>
    Public Function RunChild(ByVal method As String) As Tuple(Of Integer, String)
        Dim info As New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.EnvironmentVariables("CHILD") = method
        Dim p As Process = Process.Start(info)
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return Tuple.Create(p.ExitCode, output)
    End Function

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

    ''' <summary>A new scratch folder.</summary>
    Public Function Scratch() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Module
