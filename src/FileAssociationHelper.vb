Imports System.IO
Imports Microsoft.Win32

' Registers VZip with the shell for the current user (HKCU\Software\Classes): Open With for
' .zip/.vzip, the right-click entry for files and folders, shortcuts, and the default app.
Public Module FileAssociationHelper

    Private Const ProgId As String = "VZip.Archive"
    Private Const ClassesKey As String = "Software\Classes\"
    Private ReadOnly Extensions As String() = {".zip", ".vzip"}

    Private ReadOnly Property OpenCommand As String
        Get
            Return """" & Application.ExecutablePath & """ ""%1"""
        End Get
    End Property

    ' Writes the program's ProgID and lists it under OpenWithProgids of .zip and .vzip,
    ' without changing their default.
    Public Sub RegisterOpenWithEntry()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ClassesKey & ProgId)
            key.SetValue("", "VZip Archive")
            key.CreateSubKey("DefaultIcon").SetValue("", Application.ExecutablePath & ",0")
            key.CreateSubKey("shell\open\command").SetValue("", OpenCommand)
        End Using
        For Each ext In Extensions
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ClassesKey & ext & "\OpenWithProgids")
                key.SetValue(ProgId, "")
            End Using
        Next
    End Sub

    ' Right-click entry for files and folders; its command is the "-zip <path>" form that
    ' FrmMain_Load parses.
    Public Sub RegisterContextMenuEntry()
        For Each target In {"*", "Directory"}
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ClassesKey & target & "\shell\VZip")
                key.SetValue("", "Compress with VZip")
                key.SetValue("Icon", Application.ExecutablePath)
                key.CreateSubKey("command").SetValue("", """" & Application.ExecutablePath & """ -zip ""%1""")
            End Using
        Next
    End Sub

    ' A shortcut on the Desktop and in the Start Menu's Programs folder, each only where it is
    ' missing. A folder that the system does not have is skipped.
    Public Sub EnsureShortcuts()
        For Each folder In {Environment.GetFolderPath(Environment.SpecialFolder.Desktop),
                            Environment.GetFolderPath(Environment.SpecialFolder.Programs)}
            If Not Directory.Exists(folder) Then Continue For
            Dim lnkPath As String = Path.Combine(folder, "VZip.lnk")
            If File.Exists(lnkPath) Then Continue For
            Dim shell = CreateObject("WScript.Shell")
            Dim shortcut = shell.CreateShortcut(lnkPath)
            shortcut.TargetPath = Application.ExecutablePath
            shortcut.Save()
        Next
    End Sub

    ' True only when .zip and .vzip both open with the program's ProgID and that ProgID's open
    ' command names this exe.
    Public Function AreAssociationsSet() As Boolean
        For Each ext In Extensions
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(ClassesKey & ext)
                If key Is Nothing OrElse CStr(key.GetValue("")) <> ProgId Then Return False
            End Using
        Next
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(ClassesKey & ProgId & "\shell\open\command")
            Return key IsNot Nothing AndAlso CStr(key.GetValue("")) = OpenCommand
        End Using
    End Function

    ' Makes the program's ProgID the default of .zip and .vzip.
    Public Sub RegisterAssociations()
        RegisterOpenWithEntry()
        For Each ext In Extensions
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ClassesKey & ext)
                key.SetValue("", ProgId)
            End Using
        Next
    End Sub

End Module
