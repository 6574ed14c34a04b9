' Stand-in for the Windows Script Host shell (ProgId "WScript.Shell"), which only Windows has. It
' is compiled into the program, so CreateObject("WScript.Shell") finds it. CreateShortcut returns a
' shortcut whose Save writes a plain-text file at its path with its target, working folder and
' arguments.
<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell

    Public Function CreateShortcut(ByVal shortcutPath As String) As WshShortcut
        Return New WshShortcut(shortcutPath)
    End Function

End Class

Public Class WshShortcut

    Public TargetPath As String = ""
    Public WorkingDirectory As String = ""
    Public Arguments As String = ""
    Private ReadOnly shortcutPath As String

    Public Sub New(ByVal shortcutPath As String)
        Me.shortcutPath = shortcutPath
    End Sub

    Public Sub Save()
        IO.File.WriteAllLines(shortcutPath, {"TargetPath=" & TargetPath, "WorkingDirectory=" & WorkingDirectory, "Arguments=" & Arguments})
    End Sub

End Class
