Imports Microsoft.Win32
Imports deleter

Public Class StartTests

    ''' <summary>
    ''' Writes two console lines: the first window's Panel9 visibility, Label11 text and title,
    ''' then, after CheckBox5 is unticked and Button13 clicked, a second window's Panel1 and Panel9
    ''' visibility.
    ''' </summary>
    Public Shared Sub StartChild()
        Dim first As New Launcher()
        first.Show()
        ' Processes pending window messages so the form's startup handling has run before its
        ' controls are read.
        Application.DoEvents()
        Console.WriteLine(first.Panel9.Visible & "|" & first.Label11.Text & "|" & first.Text)
        first.CheckBox5.Checked = False
        first.Button13.PerformClick()
        first.Close()
        Dim second As New Launcher()
        second.Show()
        Application.DoEvents()
        Console.WriteLine(second.Panel1.Visible & "|" & second.Panel9.Visible)
    End Sub

    <Fact>
    Public Sub FirstStartShowsWelcomeThenStartPanelOnceUnticked()
        Fresh()
        Dim result = RunChild("StartTests.StartChild")
        ' Carriage returns are stripped, so the output matches whether lines end in CRLF or LF.
        Assert.Equal("True|Welcome|Secure File Delete" & vbLf & "True|False" & vbLf, result.Item2.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub SettingIsStoredUnderTitleAndMajorVersion()
        Fresh()
        net3protocol.net3saveSet("Settings", "PanelLeft", 42)
        Assert.Equal("42", Registry.GetValue("HKEY_CURRENT_USER\" & SettingsKey & "\Settings", "PanelLeft", Nothing))
        Assert.Equal("42", net3protocol.net3getSet("Settings", "PanelLeft"))
        ' A missing value and a missing section both read back as an empty string.
        Assert.Equal("", net3protocol.net3getSet("Settings", "PanelTop"))
        Assert.Equal("", net3protocol.net3getSet("Missing", "Count"))
    End Sub

    <Fact>
    Public Sub LanguageNamesConvertBothWays()
        For Each code As String In Split(net3protocol.net3supportedLanguages, ",")
            Assert.NotEqual("", net3protocol.net3langNameConvertor(code))
            ' Converting a code to its name and back must give the original code.
            Assert.Equal(code, net3protocol.net3langNameConvertor(net3protocol.net3langNameConvertor(code)))
        Next
    End Sub

    <Fact>
    Public Sub LanguageFileGivesTextsAndInfoLinkPairs()
        Fresh()
        net3protocol.net3postInitialization()
        ' Items come in pairs of link id and label, and the unused third pair is two empty
        ' strings.
        Assert.Equal({"home", "Home page", "help", "Help and questions", "", ""}, net3protocol.net3get3InfoLink())
        net3protocol.net3saveSet("Main", "Language", "ru")
        net3protocol.net3postInitialization()
        Assert.Equal("Добро пожаловать", net3protocol.net3getTranslation("PROGRAM", "6"))
        Assert.Equal("Домашняя страница", net3protocol.net3get3InfoLink()(1))
        ' Setup and initialization run again after the switch to ru, so later tests start from the
        ' same state this one did.
        Fresh()
        net3protocol.net3postInitialization()
    End Sub

End Class
