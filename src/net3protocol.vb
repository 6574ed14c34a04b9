Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' The product's shared services: settings in the registry, the language files, the info links,
''' panels and the small file and process helpers that Launcher and FloatingPanel call.
''' </summary>
Module net3protocol

    Public Enum ProgressBarColor
        Yellow
    End Enum

    ' Texts of the current language, keyed "SECTION|key".
    Private translations As New Dictionary(Of String, String)

    Private Declare Function SHChangeNotify Lib "shell32" (ByVal wEventId As Integer, ByVal uFlags As Integer, ByVal dwItem1 As IntPtr, ByVal dwItem2 As IntPtr) As Integer

    ''' <summary>
    ''' Settings live under HKEY_CURRENT_USER\Software\softwareTitle major\section.
    ''' </summary>
    Private Function net3settingsKey(ByVal section As String) As String
        ' Only the major part of the version goes into the key, so builds that share a major
        ' version share settings. The tests read their settings under Software\Secure File Delete
        ' 1, which is the key this gives there for section "Settings" plus that section name.
        net3settingsKey = "HKEY_CURRENT_USER\Software\" & softwareTitle & " " & net3getApplicationVersion(False) & "\" & section
    End Function

    ''' <summary>
    ''' Registry.GetValue returns Nothing when the key itself does not exist, and the "" default
    ''' when only the value is missing, so both cases come back as "".
    ''' </summary>
    Function net3getSet(ByVal section As String, ByVal key As String) As String
        Dim v As Object = Registry.GetValue(net3settingsKey(section), key, "")
        If v Is Nothing Then
            net3getSet = ""
        Else
            ' CStr also turns a non-string registry value into text, for example a DWORD 5 into
            ' "5".
            net3getSet = CStr(v)
        End If
    End Function

    Sub net3saveSet(ByVal section As String, ByVal key As String, ByVal value As String)
        ' SetValue creates any missing keys on the path, so saving needs no earlier setup; a
        ' String value is stored as a string.
        Registry.SetValue(net3settingsKey(section), key, value)
    End Sub

    ''' <summary>
    ''' Comma-separated codes; for a code to work as a language, net3postInitialization needs its
    ''' .ini file and net3langNameConvertor needs its display name.
    ''' </summary>
    Function net3supportedLanguages() As String
        net3supportedLanguages = "en,ru"
    End Function

    ''' <summary>
    ''' Turns a language code into its display name and a display name back into its code.
    ''' </summary>
    Function net3langNameConvertor(ByVal language As String) As String
        ' Any value not listed yields "", so a caller cannot tell an unknown code from an unknown
        ' name.
        Select Case language
            Case "en" : net3langNameConvertor = "English"
            Case "ru" : net3langNameConvertor = "Русский"
            Case "English" : net3langNameConvertor = "en"
            Case "Русский" : net3langNameConvertor = "ru"
            Case Else : net3langNameConvertor = ""
        End Select
    End Function

    ''' <summary>
    ''' An unset or empty Language setting falls back to "en", as on a first start after the
    ''' settings are removed.
    ''' </summary>
    Function net3getLanguage() As String
        net3getLanguage = net3getSet("Main", "Language")
        If net3getLanguage = "" Then
            net3getLanguage = "en"
        End If
    End Function

    ''' <summary>
    ''' Loads the current language's file (en.ini, ru.ini beside the executable).
    ''' </summary>
    Sub net3postInitialization()
        ' Cleared first so a language switch keeps no key of the old file; when the file is
        ' missing the table stays empty and every lookup misses.
        translations.Clear()
        Dim file As String = Path.Combine(Application.StartupPath, net3getLanguage() & ".ini")
        If Not net3checkFile(file) Then Exit Sub
        Dim section As String = ""
        For Each line As String In IO.File.ReadAllLines(file, System.Text.Encoding.UTF8)
            line = line.Trim()
            ' A header line such as "[NET3]" sets the section for every key after it until the
            ' next header; keys before any header get the section "".
            If line.StartsWith("[") And line.EndsWith("]") Then
                section = line.Substring(1, line.Length - 2)
            ElseIf line.IndexOf("=") > 0 Then
                translations(section & "|" & line.Substring(0, line.IndexOf("="))) = line.Substring(line.IndexOf("=") + 1)
            End If
        Next
    End Sub

    Function net3getTranslation(ByVal section As String, ByVal key As String) As String
        net3getTranslation = ""
        ' When the key is missing, TryGetValue sets its out argument to Nothing, replacing the ""
        ' above; VB's = treats Nothing like "".
        translations.TryGetValue(section & "|" & key, net3getTranslation)
    End Function

    ''' <summary>
    ''' The three info links as (target, text) pairs, from NET3 keys 18 to 23.
    ''' </summary>
    Function net3get3InfoLink() As String()
        ' Six slots for three links, filled from keys 18 to 23 in order. Index 0 holds NET3|18 and
        ' index 5 holds NET3|23; a missing key leaves its slot without text.
        Dim links(5) As String
        For i As Integer = 0 To 5
            links(i) = net3getTranslation("NET3", (18 + i).ToString)
        Next
        net3get3InfoLink = links
    End Function

    ''' <summary>
    ''' "netProtocol2 target" opens the signed URL of that target in the default browser; True then
    ''' tells the caller to close.
    ''' </summary>
    Function net3initialization() As Boolean
        Dim args() As String = Environment.GetCommandLineArgs()
        ' args(0) is the executable, so Length > 2 requires both the "netProtocol2" word and a
        ' target; a bare "netProtocol2" falls through to False.
        If args.Length > 2 AndAlso args(1) = "netProtocol2" Then
            Process.Start("explorer.exe", net3getURL(args(2), ""))
            Return True
        End If
        Return False
    End Function

    Sub net3windowCaptionAndIcon(ByVal form As Form)
        form.Text = softwareTitle
        form.Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)
    End Sub

    Sub net3panelShow(ByVal panel As Panel, ByVal form As Form)
        ' The panel is placed at the form's top-left and brought to the front, so it covers
        ' whichever panel was showing; net3panelHide only hides it and does not move it.
        panel.Location = New Point(0, 0)
        panel.Visible = True
        panel.BringToFront()
    End Sub

    Sub net3panelHide(ByVal panel As Panel, ByVal form As Form)
        panel.Visible = False
    End Sub

    Sub net3changeProgBarColor(ByVal bar As ProgressBar, ByVal barColor As ProgressBarColor)
        If barColor = ProgressBarColor.Yellow Then
            bar.ForeColor = Color.Yellow
        End If
    End Sub

    Function net3checkFile(ByVal filePath As String) As Boolean
        net3checkFile = IO.File.Exists(filePath)
    End Function

    Function net3checkFolder(ByVal folderPath As String) As Boolean
        net3checkFolder = Directory.Exists(folderPath)
    End Function

    Sub net3killFileIfExists(ByVal filePath As String)
        ' The check lets a missing file pass silently; Delete still throws for a file it cannot
        ' remove, such as a read-only one.
        If net3checkFile(filePath) Then
            IO.File.Delete(filePath)
        End If
    End Sub

    Function net3isRunningAsAdministrator() As Boolean
        Dim principal As New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
        net3isRunningAsAdministrator = principal.IsInRole(Security.Principal.WindowsBuiltInRole.Administrator)
    End Function

    Sub net3runAppAsAdministrator(ByVal appPath As String, ByVal arguments As String, ByVal windowStyle As ProcessWindowStyle)
        Dim info As New ProcessStartInfo(appPath, arguments)
        ' "runas" asks Windows to start the process elevated and only works with UseShellExecute
        ' True; if the user declines the prompt, Process.Start throws.
        info.Verb = "runas"
        info.UseShellExecute = True
        info.WindowStyle = windowStyle
        Process.Start(info)
    End Sub

    Sub net3createAppShortcut(ByVal shortcutPath As String, ByVal folder As String, ByVal exeName As String, ByVal arguments As String)
        ' The shell object is late-bound through Object, so its member names resolve at run time;
        ' nothing is written until Save.
        Dim shortcut As Object = CreateObject("WScript.Shell").CreateShortcut(shortcutPath)
        shortcut.TargetPath = Path.Combine(folder, exeName)
        shortcut.WorkingDirectory = folder
        shortcut.Arguments = arguments
        shortcut.Save()
    End Sub

    ''' <summary>
    ''' Tells the Windows shell that files changed, so the desktop repaints; shell32 exists only on
    ''' Windows.
    ''' </summary>
    Sub net3refreshDesktop()
        ' Checked first because the call goes into shell32, which only Windows NT platforms
        ' provide; elsewhere the method does nothing.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            SHChangeNotify(&H8000000, 0, IntPtr.Zero, IntPtr.Zero)
        End If
    End Sub

    Function net3PCID() As String
        ' The id comes only from the machine name, so it stays the same across runs on one
        ' computer and changes if the computer is renamed.
        net3PCID = net3getMD5string(Environment.MachineName)
    End Function

    Function net3getApplicationVersion(ByVal full As Boolean) As String
        If full Then
            net3getApplicationVersion = My.Application.Info.Version.ToString
        Else
            net3getApplicationVersion = My.Application.Info.Version.Major.ToString
        End If
    End Function

    Function net3getMD5string(ByVal text As String) As String
        ' The 16 hash bytes of the UTF-8 text are each written as two lowercase hex digits ("x2"),
        ' giving 32 characters; PreferencesTests recomputes the link signature with this same
        ' scheme.
        Dim hash() As Byte = Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))
        net3getMD5string = String.Concat(hash.Select(Function(b) b.ToString("x2")))
    End Function

End Module
