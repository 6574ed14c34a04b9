Imports System.Security.Cryptography
Imports deleter

''' <summary>
''' Preferences scenarios run in the test process, except the links, which need a process of their
''' own because a link click starts a new instance.
''' </summary>
Public Class PreferencesTests

    Private Function OpenPreferences() As Launcher
        Dim form As Launcher = OpenStartPanel()
        ' Link 0 of LinkLabel1 on the start panel opens the preferences panel, Panel0, which the
        ' callers then change.
        CallPrivate(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
        Return form
    End Function

    <Fact>
    Public Sub ApplySavesPreferencesAndANewLanguageAfterANotice()
        Fresh()
        ' translations is module state shared by every test in this process, so it is reloaded
        ' from the English file before and after the language switch.
        net3protocol.net3postInitialization()
        Dim form As Launcher = OpenPreferences()
        Assert.True(form.Panel0.Visible)
        form.LanguageBox.Text = "Русский"
        form.CheckBox12.Checked = True
        form.ComboBox4.Text = "Schneier"
        Dim notices As New List(Of String)
        WhenDialogOpens(Sub(dialog)
                            notices.Add(dialog.Text)
                            Press(dialog, "OK")
                        End Sub)
        form.Button8.PerformClick()
        ' Exactly one notice, titled with the product name, is expected for the language change.
        Assert.Equal({"Secure File Delete"}, notices)
        Assert.True(form.Panel1.Visible)
        Dim again As Launcher = OpenLauncher()
        ' The reopened form shows Russian text, so the saved language takes effect for the next
        ' Launcher.
        Assert.Equal("Добро пожаловать", again.Label11.Text)
        Assert.Equal("Русский", again.LanguageBox.Text)
        Assert.True(again.CheckBox12.Checked)
        Assert.Equal("Schneier", again.ComboBox4.Text)
        Fresh()
        net3protocol.net3postInitialization()
    End Sub

    <Fact>
    Public Sub DesktopShortcutIsWrittenThroughTheShellAndRemovedWhenUnticked()
        Fresh()
        ' CreateObject("WScript.Shell") resolves to WshShell in this build, whose Save writes
        ' plain "Name=value" lines, so the .lnk is read as text.
        Dim shortcut As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory) & "\Secure File Delete 1.lnk"
        Dim form As Launcher = OpenPreferences()
        form.CheckBox2.Checked = True
        form.Button8.PerformClick()
        Assert.Contains("TargetPath=" & Path.Combine(Application.StartupPath, Path.GetFileName(Application.ExecutablePath)), File.ReadAllLines(shortcut))
        Assert.True(OpenPreferences().CheckBox2.Checked)
        form = OpenPreferences()
        form.CheckBox2.Checked = False
        form.Button8.PerformClick()
        Assert.False(File.Exists(shortcut))
        Assert.False(OpenPreferences().CheckBox2.Checked)
    End Sub

    Public Shared Sub LinksChild()
        Dim form As New Launcher()
        form.Show()
        ' An instance started with arguments, such as the netProtocol2 one a link starts, stops
        ' here so that it does not click the links again.
        If Environment.GetCommandLineArgs().Length > 1 Then Return
        net3protocol.net3panelShow(form.Panel6, form)
        Console.WriteLine(String.Join(",", form.infoLink1.Visible, form.infoLink2.Visible, form.infoLink3.Visible))
        CallPrivate(form.infoLinkInPreferences, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.infoLinkInPreferences.Links(0)))
        CallPrivate(form.infoLink2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.infoLink2.Links(0)))
    End Sub

    <Fact>
    Public Sub InfoLinksOpenTheSignedUrlThroughANewInstance()
        Fresh()
        Dim urls As String = Path.Combine(Scratch(), "urls.txt")
        ' Set in the test process so that the child and the instances it starts inherit it.
        Environment.SetEnvironmentVariable("EXPLORER_URLS", urls)
        Assert.StartsWith("True,True,False", RunChild("PreferencesTests.LinksChild").Item2)
        Dim until As Date = Now.AddSeconds(30)
        ' Each of the two clicks opens one URL, so the wait is for two lines or 30 seconds.
        Do Until (File.Exists(urls) AndAlso File.ReadAllLines(urls).Length = 2) Or Now > until
            Threading.Thread.Sleep(100)
        Loop
        Dim found As New List(Of String)
        For Each url As String In File.ReadAllLines(urls)
            Dim query As String = url.Substring(url.IndexOf("?"))
            ' The signature covers the query from "?" up to "&fp=". fp is the MD5 hex of that text
            ' followed by the pcid and fpSW.
            Dim signed As String = query.Substring(0, query.IndexOf("&fp="))
            Dim pcid As String = Split(Split(query, "&pcid=")(1), "&")(0)
            Dim hash() As Byte = MD5.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(signed & pcid & net3protocolSettings.fpSW))
            Assert.StartsWith("?scn=deleter&", query)
            Assert.EndsWith("&fp=" & String.Concat(hash.Select(Function(b) b.ToString("x2"))), query)
            found.Add(Split(Split(query, "&loc=")(1), "&")(0))
        Next
        ' Sorted because the two instances may write their URLs in either order.
        found.Sort()
        Assert.Equal({"help", "home"}, found)
    End Sub

End Class
