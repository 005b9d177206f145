' Stand-in for Windows Script Host's WScript.Shell, which can't be had off Windows. It is compiled
' into Html only where the build is not on Windows. CreateObject("WScript.Shell") finds it by its
' ProgId; its shortcut's Save writes the members that were set as plain text lines, not a .lnk.
<System.Runtime.InteropServices.ProgId("WScript.Shell")> _
Public Class WScriptShell
    Public Function CreateShortcut(ByVal path As String) As WScriptShortcut
        Return New WScriptShortcut With {.FullName = path}
    End Function
End Class

Public Class WScriptShortcut
    Public FullName, TargetPath, Arguments, WorkingDirectory As String

    Public Sub Save()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FullName))
        IO.File.WriteAllLines(FullName, {"TargetPath=" & TargetPath, "Arguments=" & Arguments, "WorkingDirectory=" & WorkingDirectory})
    End Sub
End Class
