' Stand-in for the Windows Script Host's "WScript.Shell" COM object, which does not exist off
' Windows. It holds only what FileAssociationHelper.EnsureShortcuts calls: CreateShortcut,
' TargetPath and Save. Save writes a small text file at the shortcut's path naming its target.
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class WScriptShell

    Public Function CreateShortcut(pathLink As String) As WScriptShortcut
        Return New WScriptShortcut(pathLink)
    End Function

End Class

Public Class WScriptShortcut

    Private ReadOnly _fullName As String

    Public Sub New(fullName As String)
        _fullName = fullName
    End Sub

    Public Property TargetPath As String = ""

    Public Sub Save()
        File.WriteAllText(_fullName, "[Shortcut]" & vbLf & "TargetPath=" & TargetPath & vbLf)
    End Sub

End Class
