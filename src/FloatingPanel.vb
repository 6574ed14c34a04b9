' Shows a tiny always-on-top square that takes dropped files, passes their paths to a new instance
' of the program through stored settings, and can be dragged about the screen. Load puts it back
' where FormClosing last saved it, or at 300,0 when nothing is saved, and shows a notice once.
' DragEnter must accept a file drop for DragDrop to run. A right-click can close the program.
Imports System.Runtime.InteropServices
Public Class FloatingPanel

    Private Sub FloatingPanel_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Saved here so the next Load can restore the panel where it was left.
        net3protocol.net3saveSet("Settings", "PanelLeft", Left)
        net3protocol.net3saveSet("Settings", "PanelTop", Top)
    End Sub
    Private Sub FloatingPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        net3windowCaptionAndIcon(Me)
        TopMost = True
        ' An empty PanelLeft means no position was saved yet; the saved strings are converted to
        ' integers implicitly.
        If Not net3getSet("Settings", "PanelLeft") = "" Then
            Me.Left = net3getSet("Settings", "PanelLeft")
            Me.Top = net3getSet("Settings", "PanelTop")
        Else
            Me.Left = 300
            Me.Top = 0
        End If
        ' The panel fills the whole 25-by-25 window, so every drop and click lands on Panel1.
        Panel1.Top = 0
        Panel1.Left = 0
        Me.Width = 25
        Me.Height = 25
        Panel1.Width = Me.Width
        Panel1.Height = Me.Height
        ' Any non-empty value marks the notice as shown, so it appears only on the first launch.
        If net3getSet("Settings", "PanelFirstLaunchAlert") = "" Then
            MsgBox(net3getTranslation("PROGRAM", "48"), MsgBoxStyle.Information, softwareTitle)
            net3saveSet("Settings", "PanelFirstLaunchAlert", "Was")
        End If
    End Sub
    Private Sub Panel1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragDrop
        Dim FileList() As String
        FileList = e.Data.GetData(DataFormats.FileDrop)
        Dim count As Integer = 0
        ' Keys run from "1" to Count, so three files give Count 3 and keys "1", "2" and "3";
        ' higher keys left by an earlier, larger drop stay stored, and only Count tells how many
        ' are current.
        net3saveSet("PanelTransfer", "Count", FileList.Count)
        For Each droppedFile As String In FileList
            count = count + 1
            net3saveSet("PanelTransfer", count.ToString, droppedFile)
        Next
        ' Every entry is written before this launch, so all are stored by the time the new process
        ' starts with the panelTransfer argument.
        System.Diagnostics.Process.Start(Application.ExecutablePath, "panelTransfer")
        Me.BackColor = Color.DeepSkyBlue
    End Sub

    Private Sub Panel1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Without an effect the drop is refused and DragDrop never runs.
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub Panel1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.DragLeave
    End Sub

    Private Sub Panel1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim answer = MsgBox(net3getTranslation("PROGRAM", "46"), MsgBoxStyle.YesNo + vbExclamation, softwareTitle)
            If answer = MsgBoxResult.No Then
                Exit Sub
            Else
                Dim startupAnswer = MsgBox(net3getTranslation("PROGRAM", "47"), MsgBoxStyle.YesNo + vbExclamation, softwareTitle)
                If startupAnswer = MsgBoxResult.Yes Then
                    Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", softwareTitle & " " & My.Application.Info.Version.Major & " panel", "")
                End If
                ' Only Yes reaches this point, so the panel always closes and End stops the whole
                ' program.
                If answer = MsgBoxResult.Yes Then
                    Me.Close()
                    End
                End If
            End If
        End If
    End Sub

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HTCAPTION As Integer = 2
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Declare Function ReleaseCapture Lib "user32" () As Integer
    Private Sub Panel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        ' Releasing the mouse capture and then sending a caption click lets Windows drag this
        ' borderless form as if by its title bar. Only the left button drags; the right one is
        ' left to MouseClick.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

End Class
