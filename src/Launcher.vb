' Runs a step-by-step secure deletion form: paths are gathered from dialogs, drag and drop, the
' command line or entries saved before an elevated relaunch, then each item is optionally
' overwritten, truncated, renamed and back-dated before it is deleted. Panels on the one form
' serve as steps, switched with net3panelHide and net3panelShow. Every gathered path passes
' through addElement2ListBox, which fills ListBox1 with files, ListBox2 with folders and ListBox3
' for display, and updates the running totals in the fields. Button5_Click saves settings and then
' reads each option back from storage, where some keys mean on when empty and others mean on only
' when "Yes".
Imports System.IO

Public Class Launcher
    ''' <summary>
    ''' Running totals shown in Label14. Each entry that addElement2ListBox adds for the first time
    ''' increases them, and they return to zero only in Button11_Click, so they cover every gather
    ''' since the last clear.
    ''' </summary>
    Private filesInList As Int64
    Private foldersInList As Int64
    Private sizeOfItemsInList As Int64
    ''' <summary>
    ''' Set when any added path lies outside the user profile folder while the process is not
    ''' running as administrator. Button5_Click then offers an elevated relaunch. Only
    ''' Button11_Click clears it.
    ''' </summary>
    Private someFilesMayRequireAdminPrivileges As Boolean

    ''' <summary>
    ''' Decides which screen the form starts on and prepares captions, colours and links before any
    ''' panel is shown.
    ''' </summary>
    Private Sub Launcher_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' A True result from net3initialization closes the form at once and skips all the setup
        ' below.
        If net3initialization() = True Then
            Me.Close()
        Else
            net3postInitialization()

            ' GetCommandLineArgs includes the executable path as element 0, while
            ' My.Application.CommandLineArgs does not. So a count above 1 means at least one real
            ' argument, and CommandLineArgs(0) is that first argument. "panel" is the argument
            ' that the Run registry value written by saveSettings passes, and it shows
            ' FloatingPanel instead of this form.
            If System.Environment.GetCommandLineArgs().Count() > 1 Then
                If My.Application.CommandLineArgs(0) = "panel" Then
                    FloatingPanel.Show()
                    Me.Close()
                    Exit Sub
                End If
            End If

            net3windowCaptionAndIcon(Me)

            ' Tooltips follow the empty-means-on rule: they are attached only when
            ' ShowHelpToolTips is empty, matching CheckBox11 in loadSettings. ComboBox2 and
            ' ComboBox3 reuse the texts given to Label13 and Label21.
            If net3getSet("Settings", "ShowHelpToolTips") = "" Then
                Dim toolTip As New ToolTip()
                toolTip.UseFading = True
                toolTip.ShowAlways = True
                toolTip.AutoPopDelay = 30000
                toolTip.InitialDelay = 10
                toolTip.ReshowDelay = 50
                toolTip.IsBalloon = True
                toolTip.SetToolTip(CheckBox6, net3getTranslation("PROGRAM", "51"))
                toolTip.SetToolTip(CheckBox7, net3getTranslation("PROGRAM", "52"))
                toolTip.SetToolTip(CheckBox4, net3getTranslation("PROGRAM", "53"))
                toolTip.SetToolTip(CheckBox3, net3getTranslation("PROGRAM", "54"))
                toolTip.SetToolTip(CheckBox10, net3getTranslation("PROGRAM", "55"))
                toolTip.SetToolTip(Label13, net3getTranslation("PROGRAM", "58"))
                toolTip.SetToolTip(Label21, net3getTranslation("PROGRAM", "59"))
                toolTip.SetToolTip(ComboBox2, net3getTranslation("PROGRAM", "58"))
                toolTip.SetToolTip(ComboBox3, net3getTranslation("PROGRAM", "59"))
            End If

            ' Label20 holds the drag hint that Panel8_DragEnter writes, so it starts empty.
            Label20.Text = ""

            Panel10.BackColor = net3formColorizatorColorBottomPanel
            Panel16.BackColor = net3formColorizatorColorBottomPanel
            Panel14.BackColor = net3formColorizatorColorBottomPanel
            Panel11.BackColor = net3formColorizatorColorBottomPanel
            Panel12.BackColor = net3formColorizatorColorBottomPanel
            Panel13.BackColor = net3formColorizatorColorBottomPanel
            Panel17.BackColor = net3formColorizatorColorBottomPanel
            Panel18.BackColor = net3formColorizatorColorBottomPanel
            Panel15.BackColor = net3formColorizatorColorBottomPanel

            Label11.ForeColor = net3formColorizatorColorHeaders
            Label3.ForeColor = net3formColorizatorColorHeaders
            Label8.ForeColor = net3formColorizatorColorHeaders
            Label7.ForeColor = net3formColorizatorColorHeaders
            Label1.ForeColor = net3formColorizatorColorHeaders
            Label6.ForeColor = net3formColorizatorColorHeaders
            Label4.ForeColor = net3formColorizatorColorHeaders
            Label10.ForeColor = net3formColorizatorColorHeaders
            Label5.ForeColor = net3formColorizatorColorHeaders
            Label2.ForeColor = net3formColorizatorColorHeaders
            Label20.ForeColor = net3formColorizatorColorHeaders

            errorsList.BackColor = net3formColorizatorColorFormBackground
            ListBox3.BackColor = net3formColorizatorColorFormBackground
            Me.BackColor = net3formColorizatorColorFormBackground

            net3changeProgBarColor(ProgressBar1, ProgressBarColor.Yellow)

            Panel9.BackgroundImageLayout = ImageLayout.Tile
            ' background.png is looked for next to the executable first and then one folder up.
            ' Image.FromFile throws when the file it is given does not exist.
            If net3checkFile(IO.Path.Combine(Application.StartupPath, "background.png")) = True Then
                Panel9.BackgroundImage = Image.FromFile(IO.Path.Combine(Application.StartupPath, "background.png"))
            Else
                Panel9.BackgroundImage = Image.FromFile(IO.Path.Combine(Application.StartupPath, "..", "background.png"))
            End If

            ' Captions are assigned at run time from net3getTranslation by section and key, so any
            ' text set on these controls in the designer is replaced here.
            Label11.Text = net3getTranslation("PROGRAM", "6")
            Label18.Text = net3getTranslation("PROGRAM", "7")
            Button13.Text = net3getTranslation("PROGRAM", "8")
            CheckBox5.Text = net3getTranslation("PROGRAM", "9")
            Label8.Text = net3getTranslation("PROGRAM", "10")
            CheckBox2.Text = net3getTranslation("PROGRAM", "11")
            CheckBox8.Text = net3getTranslation("PROGRAM", "12")
            CheckBox9.Text = net3getTranslation("PROGRAM", "14")
            CheckBox11.Text = net3getTranslation("PROGRAM", "56")
            CheckBox12.Text = net3getTranslation("PROGRAM", "60")
            Button8.Text = net3getTranslation("PROGRAM", "13")
            Label2.Text = net3getTranslation("PROGRAM", "1")
            Label17.Text = net3getTranslation("PROGRAM", "2")
            LinkLabel1.Text = net3getTranslation("PROGRAM", "3")
            Button10.Text = net3getTranslation("PROGRAM", "4")
            Button1.Text = net3getTranslation("PROGRAM", "5")
            Label7.Text = net3getTranslation("PROGRAM", "16")
            Label19.Text = net3getTranslation("PROGRAM", "17")
            Button7.Text = net3getTranslation("PROGRAM", "18")
            Label3.Text = net3getTranslation("PROGRAM", "19")
            Label10.Text = net3getTranslation("PROGRAM", "20")
            Button12.Text = net3getTranslation("PROGRAM", "21")
            Label6.Text = net3getTranslation("PROGRAM", "22")
            CheckBox13.Text = net3getTranslation("PROGRAM", "23")
            Label4.Text = net3getTranslation("PROGRAM", "24")
            Button11.Text = net3getTranslation("PROGRAM", "25")
            Button9.Text = net3getTranslation("PROGRAM", "27")
            Button2.Text = net3getTranslation("PROGRAM", "28")
            Label5.Text = net3getTranslation("PROGRAM", "29")
            Label21.Text = net3getTranslation("PROGRAM", "57")
            CheckBox6.Text = net3getTranslation("PROGRAM", "30")
            CheckBox7.Text = net3getTranslation("PROGRAM", "31")
            CheckBox4.Text = net3getTranslation("PROGRAM", "32")
            CheckBox3.Text = net3getTranslation("PROGRAM", "33")
            CheckBox1.Text = net3getTranslation("PROGRAM", "34")
            CheckBox10.Text = net3getTranslation("PROGRAM", "49")
            Label12.Text = net3getTranslation("PROGRAM", "37")
            Label13.Text = net3getTranslation("PROGRAM", "38")
            Button4.Text = net3getTranslation("PROGRAM", "35")
            Button5.Text = net3getTranslation("PROGRAM", "36")

            ' net3get3InfoLink gives link data in pairs, a tag at an even index followed by its
            ' display text. An empty tag hides the link, and Len returns 0 for Nothing as well as
            ' for "". Only the first pair is used for the preferences link.
            Dim preferencesLinks() As String
            preferencesLinks = net3get3InfoLink()
            If Len(preferencesLinks(0)) > 0 Then
                infoLinkInPreferences.Tag = preferencesLinks(0)
                infoLinkInPreferences.Text = preferencesLinks(1)
            Else
                infoLinkInPreferences.Visible = False
            End If

            ' The three main links use the pairs at 0, 2 and 4, and the code reads up to index 5.
            ' The returned array therefore needs at least six elements.
            Dim infoLinks() As String
            infoLinks = net3get3InfoLink()

            infoLink1.Visible = False
            infoLink2.Visible = False
            infoLink3.Visible = False

            If Len(infoLinks(0)) > 0 Then
                infoLink1.Tag = infoLinks(0)
                infoLink1.Text = infoLinks(1)
                infoLink1.Visible = True
            End If
            If Len(infoLinks(2)) > 0 Then
                infoLink2.Tag = infoLinks(2)
                infoLink2.Text = infoLinks(3)
                infoLink2.Visible = True
            End If
            If Len(infoLinks(4)) > 0 Then
                infoLink3.Tag = infoLinks(4)
                infoLink3.Text = infoLinks(5)
                infoLink3.Visible = True
            End If

            ' Label1 is hidden whenever the first link is absent, even if link 2 or 3 is shown.
            Label1.Text = net3getTranslation("NET3", "17")

            If Len(infoLinks(0)) = 0 Then
                Label1.Visible = False
            End If

            Label14.Text = ""
            Label15.Text = ""
            Label16.Text = ""
            Label9.Text = ""

            ' Seeds Rnd from the system timer. RandomNumbers and randomWriteToFile both draw from
            ' Rnd, while generateRandomName uses its own Random object.
            Randomize()

            ' Every step panel is hidden first, so the branch below starts from a blank form.
            ' loadSettings fills the controls before any panel becomes visible.
            hideAllPanels()
            loadSettings()

            ' With no arguments, the welcome panel Panel9 appears only when WelcomeScreen is
            ' empty, and any stored value there skips straight to Panel1. With arguments, Panel2
            ' shows and startScanning gathers the paths on its first tick, after Load has
            ' returned.
            If System.Environment.GetCommandLineArgs().Count() = 1 Then

                If Len(net3getSet("Settings", "WelcomeScreen")) = 0 Then
                    net3panelShow(Panel9, Me)
                Else
                    net3panelShow(Panel1, Me)
                End If

            Else
                net3panelShow(Panel2, Me)
                startScanning.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each info link starts a new copy of this executable with "netProtocol2" followed by the
    ''' link's Tag, which Launcher_Load filled from net3get3InfoLink. This form does nothing else
    ''' with the link.
    ''' </summary>
    Private Sub infoLinkInPreferences_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles infoLinkInPreferences.LinkClicked
        Process.Start(Application.ExecutablePath, "netProtocol2 " & infoLinkInPreferences.Tag)
    End Sub
    Private Sub infoLink1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles infoLink1.LinkClicked
        Process.Start(Application.ExecutablePath, "netProtocol2 " & infoLink1.Tag)
    End Sub
    Private Sub infoLink2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles infoLink2.LinkClicked
        Process.Start(Application.ExecutablePath, "netProtocol2 " & infoLink2.Tag)
    End Sub
    Private Sub infoLink3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles infoLink3.LinkClicked
        Process.Start(Application.ExecutablePath, "netProtocol2 " & infoLink3.Tag)
    End Sub

    ''' <summary>
    ''' Panel8, the drag-and-drop target, is not in this list and is never hidden here.
    ''' </summary>
    Private Sub hideAllPanels()
        net3panelHide(Panel0, Me)
        net3panelHide(Panel1, Me)
        net3panelHide(Panel2, Me)
        net3panelHide(Panel3, Me)
        net3panelHide(Panel4, Me)
        net3panelHide(Panel5, Me)
        net3panelHide(Panel6, Me)
        net3panelHide(Panel7, Me)
        net3panelHide(Panel9, Me)
    End Sub

    ''' <summary>
    ''' Copies stored settings into the controls. Each check box follows its own key's encoding:
    ''' opt-in options test for "Yes", and options that are on by default test for an empty value.
    ''' CheckBox2 and CheckBox9 instead reflect whether the desktop shortcut and the Run registry
    ''' value exist.
    ''' </summary>
    Private Sub loadSettings()

        LanguageBox.Items.Clear()

        ' net3supportedLanguages is split on commas, and each part is shown through
        ' net3langNameConvertor. saveSettings converts the chosen name back through the same
        ' function before storing it.
        For Each l As String In Split(net3supportedLanguages, ",")
            LanguageBox.Items.Add(net3langNameConvertor(l))
        Next
        LanguageBox.Text = net3langNameConvertor(net3getSet("Main", "Language"))

        If net3getSet("Settings", "AutoQuitWhenDone") = "Yes" Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        If net3getSet("Settings", "RenameToRandomNameBeforeDelete") = "" Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        If net3getSet("Settings", "EmptyFileContentAfterOverwrite") = "" Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
        End If
        If net3getSet("Settings", "WriteRandomCharactersToRandomPlaces") = "Yes" Then
            CheckBox6.Checked = True
        Else
            CheckBox6.Checked = False
        End If
        ' Empty or non-numeric levels fall back to the same defaults that randomWriteToFile and
        ' overwriteFile apply: 50 percent, 1 pass and 50 blocks.
        ComboBox1.Text = net3getSet("Settings", "WriteRandomCharactersToRandomPlaces-Level")
        If ComboBox1.Text = "" Or IsNumeric(ComboBox1.Text) = False Then
            ComboBox1.Text = "50"
        End If
        If net3getSet("Settings", "OverwriteContent") = "" Then
            CheckBox7.Checked = True
        Else
            CheckBox7.Checked = False
        End If
        ComboBox2.Text = net3getSet("Settings", "OverwriteContent-Level")
        If ComboBox2.Text = "" Or IsNumeric(ComboBox2.Text) = False Then
            ComboBox2.Text = "1"
        End If
        ComboBox3.Text = net3getSet("Settings", "OverwriteContent-UniqueBlocks")
        If ComboBox3.Text = "" Or IsNumeric(ComboBox3.Text) = False Then
            ComboBox3.Text = "50"
        End If
        ' The shortcut path is built from the software title and major version, so a title "X"
        ' with version 3.x gives "X 3.lnk" on the all-users desktop. saveSettings creates or
        ' deletes this same path, so the box state round-trips.
        If net3checkFile(Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory) & "\" & net3protocolSettings.softwareTitle & " " & My.Application.Info.Version.Major & ".lnk") = True Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        If net3getSet("Settings", "DontShowReviewStep") = "Yes" Then
            CheckBox8.Checked = True
        Else
            CheckBox8.Checked = False
        End If
        ' Registry.GetValue returns the "" default when the value is absent and Nothing when the
        ' key is absent. Both compare equal to "" in Visual Basic, so either case leaves CheckBox9
        ' unchecked.
        If Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", net3protocolSettings.softwareTitle & " " & My.Application.Info.Version.Major & " panel", "") = "" Then
            CheckBox9.Checked = False
        Else
            CheckBox9.Checked = True
        End If
        If net3getSet("Settings", "ChangeFileDatesToPast") = "Yes" Then
            CheckBox10.Checked = True
        Else
            CheckBox10.Checked = False
        End If
        If net3getSet("Settings", "ShowHelpToolTips") = "" Then
            CheckBox11.Checked = True
        Else
            CheckBox11.Checked = False
        End If

        ' The list is cleared before it is filled, so repeated calls do not duplicate entries. The
        ' stored SecureMethod text is then placed in the box.
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add("DOD 5220.22-M")
        ComboBox4.Items.Add("Gutmann method")
        ComboBox4.Items.Add("GOST R 50739-95")
        ComboBox4.Items.Add("RCMP TSSIT OPS-II")
        ComboBox4.Items.Add("Schneier")
        ComboBox4.Items.Add("VSITR")
        ComboBox4.Items.Add("HMG Infosec Standard 5")
        ComboBox4.Items.Add("US AR380-19")
        ComboBox4.Items.Add("US 5020")
        ComboBox4.Items.Add("CPRNG")
        ComboBox4.Text = net3getSet("Settings", "SecureMethod")

        ' Only the exact value "No" checks CheckBox12. Any other non-empty value still skips the
        ' welcome panel in Launcher_Load but leaves this box unchecked.
        If net3getSet("Settings", "WelcomeScreen") = "No" Then
            CheckBox12.Checked = True
        Else
            CheckBox12.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the controls back using the inverse of each encoding in loadSettings. An option that
    ''' is on by default is stored as "" when checked and as "No" when cleared, so a key that was
    ''' never written reads as on.
    ''' </summary>
    Private Sub saveSettings()

        ' The comparison happens before the save, so the notice appears only when the chosen
        ' language differs from the stored one.
        If net3getSet("Main", "Language") <> net3langNameConvertor(LanguageBox.Text) Then
            MsgBox(net3getTranslation("PROGRAM", "26"), MsgBoxStyle.Information, net3protocolSettings.softwareTitle)
        End If

        net3saveSet("Main", "Language", net3langNameConvertor(LanguageBox.Text))

        If CheckBox1.Checked = True Then
            net3saveSet("Settings", "AutoQuitWhenDone", "Yes")
        Else
            net3saveSet("Settings", "AutoQuitWhenDone", "")
        End If
        If CheckBox3.Checked = True Then
            net3saveSet("Settings", "RenameToRandomNameBeforeDelete", "")
        Else
            net3saveSet("Settings", "RenameToRandomNameBeforeDelete", "No")
        End If
        If CheckBox4.Checked = True Then
            net3saveSet("Settings", "EmptyFileContentAfterOverwrite", "")
        Else
            net3saveSet("Settings", "EmptyFileContentAfterOverwrite", "No")
        End If
        If CheckBox6.Checked = True Then
            net3saveSet("Settings", "WriteRandomCharactersToRandomPlaces", "Yes")
        Else
            net3saveSet("Settings", "WriteRandomCharactersToRandomPlaces", "")
        End If
        ' Level and block values are stored exactly as typed, with no numeric check. Their readers
        ' replace non-numeric values with defaults.
        net3saveSet("Settings", "WriteRandomCharactersToRandomPlaces-Level", ComboBox1.Text)
        If CheckBox7.Checked = True Then
            net3saveSet("Settings", "OverwriteContent", "")
        Else
            net3saveSet("Settings", "OverwriteContent", "No")
        End If
        net3saveSet("Settings", "OverwriteContent-Level", ComboBox2.Text)
        net3saveSet("Settings", "OverwriteContent-UniqueBlocks", ComboBox3.Text)
        If CheckBox2.Checked = True Then
            net3createAppShortcut(Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory) & "\" & net3protocolSettings.softwareTitle & " " & My.Application.Info.Version.Major & ".lnk", Application.StartupPath, System.IO.Path.GetFileName(Application.ExecutablePath), "")
        Else
            net3killFileIfExists(Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory) & "\" & net3protocolSettings.softwareTitle & " " & My.Application.Info.Version.Major & ".lnk")
        End If
        If CheckBox8.Checked = True Then
            net3saveSet("Settings", "DontShowReviewStep", "Yes")
        Else
            net3saveSet("Settings", "DontShowReviewStep", "")
        End If
        ' The Run value starts this executable with the "panel" argument, which Launcher_Load
        ' turns into FloatingPanel alone. DeleteValue with False does nothing when the value is
        ' missing.
        If CheckBox9.Checked = True Then
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", net3protocolSettings.softwareTitle & " " & My.Application.Info.Version.Major & " panel", Application.ExecutablePath & " panel")
        Else
            My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue(net3protocolSettings.softwareTitle & " " & My.Application.Info.Version.Major & " panel", False)
        End If
        If CheckBox10.Checked = True Then
            net3saveSet("Settings", "ChangeFileDatesToPast", "Yes")
        Else
            net3saveSet("Settings", "ChangeFileDatesToPast", "")
        End If
        If CheckBox11.Checked = True Then
            net3saveSet("Settings", "ShowHelpToolTips", "")
        Else
            net3saveSet("Settings", "ShowHelpToolTips", "No")
        End If
        net3saveSet("Settings", "SecureMethod", ComboBox4.Text)
        If CheckBox12.Checked = True Then
            net3saveSet("Settings", "WelcomeScreen", "No")
        Else
            net3saveSet("Settings", "WelcomeScreen", "")
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string when the file can be opened for read and write with no sharing, and
    ''' the exception text otherwise. Any failure counts, not only a lock held by another process: a
    ''' missing file or denied access also returns a message, which Button5_Click logs before
    ''' skipping the file.
    ''' </summary>
    Private Function IsFileBusy(ByVal filePath As String) As String
        Dim fs As FileStream = Nothing
        Try
            fs = New FileInfo(filePath).Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            fs.Close()
            IsFileBusy = ""
        Catch ex As Exception
            IsFileBusy = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Panel0 is left through Button8_Click, which saves the settings before returning to Panel1.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        net3panelHide(Panel1, Me)
        net3panelShow(Panel0, Me)
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        saveSettings()

        net3panelHide(Panel0, Me)
        net3panelShow(Panel1, Me)
    End Sub

    ''' <summary>
    ''' Adds every file under the folder, at any depth, to ListBox1 and then the folder itself to
    ''' ListBox2. Subfolders are not listed separately because Directory.Delete in Button5_Click
    ''' removes them recursively. Files come before their folder, matching Button5_Click, which
    ''' finishes all of ListBox1 before it starts ListBox2.
    ''' </summary>
    Private Sub scanFolderForFiles(ByVal folder As String)
        Dim DirInfo As New System.IO.DirectoryInfo(folder)
        Dim FileObject As IO.FileInfo
        Dim FileList() As IO.FileInfo

        FileList = DirInfo.GetFiles("*.*", IO.SearchOption.AllDirectories)

        For Each FileObject In FileList
            addElement2ListBox(ListBox1, FileObject.FullName)
        Next
        addElement2ListBox(ListBox2, folder)
    End Sub

    ''' <summary>
    ''' Adds a path to the given list unless an entry already matches it case-insensitively, and
    ''' keeps the counters and ListBox3 in step with what was added.
    ''' </summary>
    Private Sub addElement2ListBox(listBox As ListBox, fileORfolder As String)
        Dim alreadyListed As Boolean = False

        ' This is a linear scan over the whole list, so adding n entries one by one takes about
        ' n²/2 comparisons, which is noticeable for large folders.
        For i As Integer = 0 To listBox.Items.Count - 1
            If LCase(listBox.Items(i)) = LCase(fileORfolder) Then
                alreadyListed = True
            End If
        Next

        Dim userProfile As String
        userProfile = LCase(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile))
        If LCase(fileORfolder).IndexOf(userProfile) <> 0 Then
            If net3isRunningAsAdministrator() = False Then
                someFilesMayRequireAdminPrivileges = True
            End If
        End If

        If alreadyListed = False Then
            listBox.Items.Add(fileORfolder)
            ' The file and folder tests decide which counter moves, independently of which list
            ' received the path. A path that is neither a file nor a folder is listed but not
            ' counted. Size is the file length in bytes, and folders add no size of their own.
            If net3checkFile(fileORfolder) = True Then
                filesInList += 1
                sizeOfItemsInList = sizeOfItemsInList + My.Computer.FileSystem.GetFileInfo(fileORfolder).Length
                ListBox3.Items.Add(fileORfolder)
            End If
            If net3checkFolder(fileORfolder) = True Then
                foldersInList += 1
                ListBox3.Items.Add(fileORfolder & " *.*")
            End If

            ' DoEvents lets the label repaint during long scans on the UI thread. It also lets
            ' other queued events, such as timer ticks and clicks, run in the middle of a scan.
            Label14.Text = net3getTranslation("PROGRAM", "43") & ": " & filesInList & vbNewLine & net3getTranslation("PROGRAM", "44") & ": " & foldersInList & vbNewLine & net3getTranslation("PROGRAM", "45") & ": " & sizeOfItemsInList
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Only paths that exist as files are queued. Afterwards the form moves to Panel3, or straight
    ''' to Panel4 when DontShowReviewStep is "Yes".
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        OpenFileDialog1.Filter = "All files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 2
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.Multiselect = True
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            net3panelHide(Panel1, Me)
            net3panelShow(Panel2, Me)

            For Each t As String In OpenFileDialog1.FileNames
                If net3checkFile(t) = True Then
                    addElement2ListBox(ListBox1, t)
                End If
            Next

            Label20.Text = ""

            ' Blocks the UI thread for 200 ms before the panels switch.
            System.Threading.Thread.Sleep(200)
            net3panelHide(Panel2, Me)
            If net3getSet("Settings", "DontShowReviewStep") = "Yes" Then
                net3panelShow(Panel4, Me)
            Else
                net3panelShow(Panel3, Me)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The chosen folder goes through scanFolderForFiles, so the folder and every file beneath it
    ''' are queued. The dialog opens at C:\.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Dim FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog

        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        FolderBrowserDialog1.SelectedPath = "C:\"
        FolderBrowserDialog1.Description = "Select Path"

        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            net3panelHide(Panel1, Me)
            net3panelShow(Panel2, Me)

            If net3checkFolder(FolderBrowserDialog1.SelectedPath) = True Then
                scanFolderForFiles(FolderBrowserDialog1.SelectedPath)
            End If

            Label20.Text = ""
            System.Threading.Thread.Sleep(200)
            net3panelHide(Panel2, Me)
            If net3getSet("Settings", "DontShowReviewStep") = "Yes" Then
                net3panelShow(Panel4, Me)
            Else
                net3panelShow(Panel3, Me)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each dropped path is tested as a file and as a folder independently. Files go straight to
    ''' ListBox1, and folders are expanded by scanFolderForFiles.
    ''' </summary>
    Private Sub Panel8_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel8.DragDrop

        net3panelHide(Panel1, Me)
        net3panelShow(Panel2, Me)

        Label20.Text = ""

        Dim DroppedFiles() As String
        ' Panel8_DragEnter allows a drop effect only when file-drop data is present, which is what
        ' lets this cast to a string array hold.
        DroppedFiles = CType(e.Data.GetData(DataFormats.FileDrop), String())

        For Each DroppedFile As String In DroppedFiles
            If net3checkFile(DroppedFile) = True Then
                addElement2ListBox(ListBox1, DroppedFile)
            End If
            If net3checkFolder(DroppedFile) = True Then
                scanFolderForFiles(DroppedFile)
            End If
        Next

        System.Threading.Thread.Sleep(200)

        net3panelHide(Panel2, Me)
        If net3getSet("Settings", "DontShowReviewStep") = "Yes" Then
            net3panelShow(Panel4, Me)
        Else
            net3panelShow(Panel3, Me)
        End If

    End Sub

    Private Sub Panel8_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel8.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
        ' The hint is shown on every drag enter, whether or not the dragged data holds files.
        Label20.Text = net3getTranslation("PROGRAM", "15")
    End Sub

    Private Sub Panel8_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel8.DragLeave
        Label20.Text = ""
    End Sub

    ''' <summary>
    ''' Runs once. The timer disables itself first, so a tick that fires during the DoEvents calls
    ''' of a long gather cannot start a second pass.
    ''' </summary>
    Private Sub startScanning_Tick(sender As System.Object, e As System.EventArgs) Handles startScanning.Tick
        startScanning.Enabled = False

        Dim args() As String = System.Environment.GetCommandLineArgs()
        ' args(1) always exists here, because the timer is only enabled when the command line has
        ' more than one argument.
        If args(1) = "panelTransfer" Then

            ' The panelTransfer path reads the entries that Button5_Click saved before the
            ' elevated relaunch: Count, then values named 1 to Count. A missing, non-numeric or
            ' below-one count ends the process at once with End.
            Dim count As String = net3getSet("PanelTransfer", "Count")
            If IsNumeric(count) = False Then
                End
            End If
            If Int(count) < 1 Then
                End
            End If

            ' Each value is deleted from the PanelTransfer registry key right after it is read,
            ' and Count is deleted last, so the saved list is consumed once. For example, Count =
            ' 3 reads and deletes "1", "2" and "3", then deletes "Count".
            For i As Integer = 1 To count
                Dim entry As String = net3getSet("PanelTransfer", i.ToString)
                If net3checkFile(entry) = True Then
                    addElement2ListBox(ListBox1, entry)
                End If
                If net3checkFolder(entry) = True Then
                    scanFolderForFiles(entry)
                End If
                Using transferKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & net3protocolSettings.softwareTitle & " " & My.Application.Info.Version.Major & "\PanelTransfer", True)
                    transferKey.DeleteValue(i.ToString, False)
                End Using
            Next
            Using transferKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & net3protocolSettings.softwareTitle & " " & My.Application.Info.Version.Major & "\PanelTransfer", True)
                transferKey.DeleteValue("Count", False)
            End Using

        Else

            ' Any other arguments are treated as paths, starting at index 1 to skip the executable
            ' path. A path that is neither a file nor a folder is ignored.
            For x As Integer = 1 To args.Count - 1
                If net3checkFile(args(x)) = True Then
                    addElement2ListBox(ListBox1, args(x))
                End If
                If net3checkFolder(args(x)) = True Then
                    scanFolderForFiles(args(x))
                End If
            Next

        End If

        Application.DoEvents()

        net3panelHide(Panel2, Me)

        ' The same routing as the gather buttons: the review panel is skipped when
        ' DontShowReviewStep is "Yes".
        If net3getSet("Settings", "DontShowReviewStep") = "Yes" Then
            net3panelShow(Panel4, Me)
        Else
            net3panelShow(Panel3, Me)
        End If

    End Sub

    ''' <summary>
    ''' Returns to the start panel and keeps the queued lists and totals, so a later gather adds to
    ''' them.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        net3panelHide(Panel3, Me)
        net3panelShow(Panel1, Me)
    End Sub

    ''' <summary>
    ''' Clears all three lists and every counter together. This is the only place where the totals
    ''' and the admin flag are reset.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        filesInList = 0
        foldersInList = 0
        sizeOfItemsInList = 0
        Label14.Text = ""
        someFilesMayRequireAdminPrivileges = False
    End Sub

    ''' <summary>
    ''' With nothing queued it only beeps. Otherwise it moves to the confirm panel.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If ListBox1.Items.Count = 0 And ListBox2.Items.Count = 0 Then
            Beep()
        Else
            net3panelHide(Panel3, Me)
            net3panelShow(Panel4, Me)
        End If
    End Sub

    ''' <summary>
    ''' Goes back to whichever step led here: Panel1 when the review step is skipped, Panel3
    ''' otherwise.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        net3panelHide(Panel4, Me)
        If net3getSet("Settings", "DontShowReviewStep") = "Yes" Then
            net3panelShow(Panel1, Me)
        Else
            net3panelShow(Panel3, Me)
        End If
    End Sub

    ''' <summary>
    ''' Deletes everything queued, files first and then folders, running each enabled step in turn.
    ''' A failing step appends "path = message" and a blank line to errorsList and moves on to the
    ''' next item, so that item's later steps are skipped.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        If ListBox1.Items.Count = 0 And ListBox2.Items.Count = 0 Then
            Beep()
            Exit Sub
        End If

        ' Entries are numbered from 1, files before folders. With 2 files and 1 folder, values 1
        ' and 2 hold the files, 3 holds the folder and Count is 3. After the elevated copy starts
        ' with "panelTransfer", End stops this process before anything is deleted. Answering No
        ' continues without elevation.
        If someFilesMayRequireAdminPrivileges = True Then
            Dim answer As MsgBoxResult
            answer = MsgBox(net3getTranslation("PROGRAM", "39"), MsgBoxStyle.Information + MsgBoxStyle.YesNo, net3protocolSettings.softwareTitle)
            If answer = MsgBoxResult.Yes Then
                net3saveSet("PanelTransfer", "Count", (ListBox1.Items.Count + ListBox2.Items.Count).ToString)
                Dim panelTransferCounter As Integer
                panelTransferCounter = 0
                For Each x In ListBox1.Items
                    panelTransferCounter = panelTransferCounter + 1
                    net3saveSet("PanelTransfer", panelTransferCounter.ToString, x)
                Next
                For Each x In ListBox2.Items
                    panelTransferCounter = panelTransferCounter + 1
                    net3saveSet("PanelTransfer", panelTransferCounter.ToString, x)
                Next
                net3runAppAsAdministrator(Application.ExecutablePath, "panelTransfer", ProcessWindowStyle.Normal)
                End
            End If
        End If

        saveSettings()

        net3panelHide(Panel4, Me)
        net3panelShow(Panel5, Me)

        ' Maximum is the total of both lists. Value advances once per item before any check, so
        ' skipped and failed items still move the bar.
        ProgressBar1.Maximum = ListBox1.Items.Count + ListBox2.Items.Count

        ' Order per file: clear attributes, busy check, random writes, overwrite passes, truncate,
        ' rename, back-date, delete. Because the rename step reassigns i, the back-date and delete
        ' steps act on the new name.
        For Each i As String In ListBox1.Items

            Label9.Text = i
            Label15.Text = ""
            ProgressBar1.Value = ProgressBar1.Value + 1
            Label16.Text = net3getTranslation("PROGRAM", "50") & " " & ProgressBar1.Value & "/" & ProgressBar1.Maximum
            Application.DoEvents()

            If net3checkFile(i) = True Then
                Try
                    ' SetAttr with vbNormal clears read-only and other attributes before the file
                    ' is written or deleted.
                    SetAttr(i, vbNormal)
                Catch ex As Exception
                    errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                    Continue For
                End Try
                Dim busyMessage = IsFileBusy(i)
                If Len(busyMessage) > 0 Then
                    errorsList.Text = errorsList.Text & i & " = " & busyMessage & vbNewLine & vbNewLine
                    Continue For
                End If

                ' Options are read from storage rather than from the check boxes. saveSettings
                ' just above made the two agree.
                If net3getSet("Settings", "WriteRandomCharactersToRandomPlaces") = "Yes" Then
                    randomWriteToFile(i)
                End If
                If net3getSet("Settings", "OverwriteContent") = "" Then
                    overwriteFile(i)
                End If
                ' A StreamWriter opened with append set to False truncates the file to zero bytes,
                ' and closing it at once leaves an empty file.
                If net3getSet("Settings", "EmptyFileContentAfterOverwrite") = "" Then
                    Try
                        Dim fs As IO.StreamWriter
                        fs = New System.IO.StreamWriter(i, False)
                        fs.Close()
                    Catch ex As Exception
                        errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                        Continue For
                    End Try
                End If
                If net3getSet("Settings", "RenameToRandomNameBeforeDelete") = "" Then
                    Try
                        Dim newName As String
                        Dim folder As String
                        ' The random name has as many characters as the old name, extension
                        ' included. For example, "report.txt" becomes a ten-character name such as
                        ' "Q7K2M9A1ZX", with no extension.
                        newName = generateRandomName(Len(Path.GetFileName(i)))
                        folder = Path.GetDirectoryName(i)

                        ' GetDirectoryName returns a root such as "C:\" with its backslash but
                        ' "C:\data" without one, so a backslash is added only when it is missing.
                        If folder.Substring(folder.Length - 1) <> "\" Then
                            folder = folder & "\"
                        End If

                        Rename(i, folder & newName)
                        i = folder & newName
                    Catch ex As Exception
                        errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                        Continue For
                    End Try
                End If
                If net3getSet("Settings", "ChangeFileDatesToPast") = "Yes" Then
                    Try
                        ' All three timestamps are set to one fixed past date. This happens after
                        ' the rename, so they apply to the renamed file.
                        System.IO.File.SetLastWriteTime(i, New DateTime(1970, 1, 1))
                        System.IO.File.SetCreationTime(i, New DateTime(1970, 1, 1))
                        System.IO.File.SetLastAccessTime(i, New DateTime(1970, 1, 1))
                    Catch ex As Exception
                        errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                        Continue For
                    End Try
                End If
                Try
                    Kill(i)
                Catch ex As Exception
                    errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                    Continue For
                End Try
            End If

            ' A checked CheckBox13 ends the whole process at the next checkpoint, here after each
            ' file and also inside the write loops. Items not yet reached stay untouched.
            If CheckBox13.Checked = True Then
                End
            End If

        Next

        ' Folders are handled after all files. Folders that came from scanFolderForFiles have
        ' already had their files processed by the first loop, and Directory.Delete with True
        ' removes whatever remains beneath them.
        For Each i As String In ListBox2.Items

            ProgressBar1.Value = ProgressBar1.Value + 1
            Label16.Text = net3getTranslation("PROGRAM", "50") & " " & ProgressBar1.Value & "/" & ProgressBar1.Maximum
            Application.DoEvents()

            If net3checkFolder(i) = True Then
                Try
                    SetAttr(i, vbNormal)
                Catch ex As Exception
                    errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                    Continue For
                End Try
                If net3getSet("Settings", "RenameToRandomNameBeforeDelete") = "" Then
                    Try
                        Dim parent As String
                        parent = Path.GetDirectoryName(i)
                        Dim nameLength As Integer
                        ' The name length is that of the last path part: "C:\data\old" with parent
                        ' "C:\data" gives 11 - 7 - 1 = 3. A trailing backslash, as in
                        ' "C:\data\old\", makes GetDirectoryName return "C:\data\old", which gives
                        ' a length of 0, so 30 is used.
                        nameLength = Len(i) - Len(parent) - 1
                        If nameLength < 1 Then
                            nameLength = 30
                        End If
                        Dim newName As String
                        newName = generateRandomName(nameLength)

                        If parent.Substring(parent.Length - 1) <> "\" Then
                            parent = parent & "\"
                        End If

                        Rename(i, parent & newName)
                        i = parent & newName
                    Catch ex As Exception
                        errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                        Continue For
                    End Try
                End If
                If net3getSet("Settings", "ChangeFileDatesToPast") = "Yes" Then
                    Try
                        System.IO.Directory.SetLastWriteTime(i, New DateTime(1970, 1, 1))
                        System.IO.Directory.SetCreationTime(i, New DateTime(1970, 1, 1))
                        System.IO.Directory.SetLastAccessTime(i, New DateTime(1970, 1, 1))
                    Catch ex As Exception
                        errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                        Continue For
                    End Try
                End If
                Try
                    System.IO.Directory.Delete(i, True)
                Catch ex As Exception
                    errorsList.Text = errorsList.Text & i & " = " & ex.Message & vbNewLine & vbNewLine
                    Continue For
                End Try
            End If

            Application.DoEvents()

            If CheckBox13.Checked = True Then
                End
            End If

        Next

        ' Progress labels are cleared and the stop and auto-quit boxes are hidden while the finish
        ' message shows. Both boxes are made visible again after the final panel switch.
        Label9.Text = ""
        Label15.Text = ""
        Label16.Text = ""
        CheckBox13.Visible = False
        CheckBox1.Visible = False
        Label6.Text = net3getTranslation("PROGRAM", "40")

        net3refreshDesktop()
        ProgressBar1.Visible = False
        Application.DoEvents()

        ' Pauses about one second (101 sleeps of 10 ms) while pumping events, so the finish
        ' message stays on screen and the window stays responsive.
        For i As Integer = 0 To 100
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
            If CheckBox13.Checked = True Then
                End
            End If
        Next
        net3panelHide(Panel5, Me)

        ' Any logged error shows Panel7 instead. Auto-quit applies only to runs that logged no
        ' errors.
        If Len(errorsList.Text) > 0 Then
            net3panelShow(Panel7, Me)
        Else
            If net3getSet("Settings", "AutoQuitWhenDone") = "Yes" Then
                End
            Else
                net3panelShow(Panel6, Me)
            End If
        End If


        CheckBox13.Visible = True
        CheckBox1.Visible = True

    End Sub


    ''' <summary>
    ''' Writes single bytes at random offsets, making as many writes as the chosen percent of the
    ''' file size: a 2,000 byte file at 50 gets 1,000 writes. Offsets are drawn independently, so
    ''' some bytes may be hit several times and others not at all. A zero-byte file gets no writes.
    ''' </summary>
    Private Sub randomWriteToFile(ByVal filePath As String)
        Dim levelOfRandom As String
        levelOfRandom = net3getSet("Settings", "WriteRandomCharactersToRandomPlaces-Level")
        If levelOfRandom = "" Or IsNumeric(levelOfRandom) = False Then
            levelOfRandom = "50"
        End If
        Dim randomPercent As Integer
        ' Int truncates a decimal level, so "12.7" becomes 12.
        randomPercent = Int(levelOfRandom)
        ' FileMode.Open without an access argument opens for reading and writing. The Finally
        ' block closes the stream even when a write throws.
        Dim fs As New IO.FileStream(filePath, IO.FileMode.Open)
        Dim fileSize As Int64
        fileSize = My.Computer.FileSystem.GetFileInfo(filePath).Length
        Dim writesSinceProgress As Int64
        Dim randomByte As Int64
        writesSinceProgress = 0
        Dim position As Int64
        Dim writesPerPercent As Int64
        Try
            For i As Int64 = 1 To Int(fileSize / 100 * randomPercent)
                writesSinceProgress = writesSinceProgress + 1
                ' Progress updates only every 51,200 writes. So it only appears when the total
                ' passes 51,200, and writesPerPercent is then at least 512, never zero.
                If writesSinceProgress > 51200 Then
                    ' For example, a 10,000,000 byte file at 50 gives 5,000,000 writes,
                    ' writesPerPercent = 50,000, and i = 100,000 shows 2%.
                    writesPerPercent = Int(fileSize / 100 * randomPercent) / 100
                    Label15.Text = net3getTranslation("PROGRAM", "41") & " " & Int(i / writesPerPercent) & "%"
                    writesSinceProgress = 0
                    Application.DoEvents()
                End If
                If CheckBox13.Checked = True Then
                    End
                End If

                ' Rnd returns values from 0 up to but not including 1, so Math.Ceiling gives
                ' offsets from 0 to fileSize.
                position = Math.Ceiling(Rnd() * fileSize)
                fs.Seek(position, IO.SeekOrigin.Begin)

                ' Ceiling(Rnd × 26) is 0 to 26, so the written byte ranges from 64 to 90.
                randomByte = CInt(Math.Ceiling(Rnd() * 26)) + 64

                fs.WriteByte(randomByte)
            Next

            Label15.Text = net3getTranslation("PROGRAM", "41") & " 100%"
            Application.DoEvents()

        Finally
            fs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the file from offset 0 in whole 512-byte blocks, repeated for the configured
    ''' number of passes, and a level of 0 or less runs no pass. Blocks come from RandomNumbers(90,
    ''' 65, 512). A fresh block is generated after every uniqueBlocks writes, and until then the
    ''' same block repeats.
    ''' </summary>
    Private Sub overwriteFile(ByVal filePath As String)
        Dim levelOfOverwriting As String
        levelOfOverwriting = net3getSet("Settings", "OverwriteContent-Level")
        If levelOfOverwriting = "" Or IsNumeric(levelOfOverwriting) = False Then
            levelOfOverwriting = "1"
        End If

        Dim uniqueBlocks As String
        uniqueBlocks = net3getSet("Settings", "OverwriteContent-UniqueBlocks")
        If uniqueBlocks = "" Or IsNumeric(uniqueBlocks) = False Then
            uniqueBlocks = "50"
        End If

        Dim passes As Integer
        Dim fileSize As Int64
        Dim blocksSinceNewBlock As Integer
        Dim block() As Byte
        passes = Int(levelOfOverwriting)
        For pass As Integer = 1 To passes
            ' fileSize is read at the start of each pass, so a later pass covers what the earlier
            ' pass wrote. A 1,000 byte file is 1,536 bytes after pass 1, and pass 2 then writes
            ' Int(1536/512) + 1 + 1 = 5 blocks.
            fileSize = My.Computer.FileSystem.GetFileInfo(filePath).Length
            block = RandomNumbers(90, 65, 512)
            blocksSinceNewBlock = 0

            Dim stream As System.IO.FileStream
            ' OpenOrCreate with Write access positions at offset 0 and does not truncate, so each
            ' pass writes over the existing bytes.
            stream = System.IO.File.Open(filePath, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            Dim blockIndex As Int64
            Dim lastBlock As Int64
            ' The pass writes lastBlock + 1 whole blocks from offset 0, which always goes past the
            ' old length. For example, a 1000 byte file gives lastBlock = 1 + 1 = 2 and writes
            ' 3 × 512 = 1536 bytes.
            lastBlock = Int(fileSize / block.Length)
            lastBlock = lastBlock + 1
            For blockIndex = 0 To lastBlock
                stream.Write(block, 0, block.Length)
                blocksSinceNewBlock = blocksSinceNewBlock + 1
                ' Int(uniqueBlocks) is recomputed for every block. With 50, blocks 1 to 50 share
                ' one pattern and block 51 starts a new one. With 0, or with more than the pass
                ' writes, the first pattern is used throughout. The label updates only at these
                ' points.
                If blocksSinceNewBlock = Int(uniqueBlocks) Then
                    block = RandomNumbers(90, 65, 512)
                    blocksSinceNewBlock = 0
                    Label15.Text = net3getTranslation("PROGRAM", "42") & " " & pass & "/" & passes
                    Application.DoEvents()
                End If
                If CheckBox13.Checked = True Then
                    End
                End If
            Next
            stream.Close()
        Next

    End Sub

    ''' <summary>
    ''' Builds a name of the given length from 36 uppercase letters and digits. Random.Next(0, 36)
    ''' excludes 36, so every index is valid. A length of zero or less returns an empty string.
    ''' </summary>
    Private Function generateRandomName(ByVal howManyChars As Integer) As String
        Dim charIndex As Integer
        Dim PermittedChars As String
        Dim random As New Random

        PermittedChars = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        generateRandomName = ""
        For MyCount As Integer = 1 To howManyChars
            charIndex = random.Next(0, 36)
            generateRandomName = generateRandomName + PermittedChars.Substring(charIndex, 1)
        Next
    End Function

    ''' <summary>
    ''' Returns HowMany bytes between Lower and Upper inclusive, since Ceiling(Rnd × (Upper −
    ''' Lower)) is 0 to Upper − Lower. Results go into a Byte array, so Lower must be at least 0 and
    ''' Upper at most 255. A HowMany of 0 gives an empty array.
    ''' </summary>
    Public Function RandomNumbers(ByVal Upper As Integer, Optional ByVal Lower As Integer = 1, Optional ByVal HowMany As Integer = 1) As System.Array
        Dim intCount As Integer
        Dim intReturn As Integer
        Dim intArray(HowMany - 1) As Byte
        For intCount = 0 To HowMany - 1
            intReturn = Math.Ceiling(Rnd() * (Upper - Lower))
            intReturn = intReturn + Lower
            intArray(intCount) = intReturn
        Next intCount
        RandomNumbers = intArray
    End Function

    ''' <summary>
    ''' Saves settings, then End stops the process immediately without closing the form normally.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        saveSettings()
        End
    End Sub

    ''' <summary>
    ''' Ends the process without saving any changed settings.
    ''' </summary>
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        End
    End Sub

    ''' <summary>
    ''' Leaving the welcome panel with CheckBox5 cleared stores "No", so Launcher_Load goes straight
    ''' to Panel1 next time. Leaving it checked stores nothing, and the welcome panel appears again.
    ''' </summary>
    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        If CheckBox5.Checked = False Then
            net3saveSet("Settings", "WelcomeScreen", "No")
        End If
        net3panelHide(Panel9, Me)
        net3panelShow(Panel1, Me)
    End Sub

End Class
