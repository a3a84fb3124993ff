' Stand-in for Windows' WScript.Shell COM object, which can't be had here. CreateObject("WScript.Shell")
' finds this class by its ProgId. Only the members the program calls: the desktop folder, and a
' shortcut whose Save writes a desktop entry that starts the target in its working folder.
<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WScriptShell

    Public Function SpecialFolders(ByVal name As String) As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
    End Function

    Public Function CreateShortcut(ByVal path As String) As WshShortcut
        Return New WshShortcut(path)
    End Function
End Class

Public Class WshShortcut
    Public TargetPath As String = ""
    Public WorkingDirectory As String = ""
    Private ReadOnly strPath As String

    Public Sub New(ByVal path As String)
        strPath = path
    End Sub

    Public Sub Save()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(strPath))
        IO.File.WriteAllText(strPath, "[Desktop Entry]" & vbLf & "Type=Application" & vbLf &
                             "Name=" & IO.Path.GetFileNameWithoutExtension(strPath) & vbLf &
                             "Exec=env MONO_IOMAP=all mono """ & TargetPath & """" & vbLf &
                             "Path=" & WorkingDirectory & vbLf)
    End Sub
End Class
