Imports System.Drawing
Imports System.Reflection
Imports Microsoft.Win32

' The forms and the registry are shared, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Jobs 1 and 5-7, through the main form as the program starts it. The tests run with their own
' HOME (test.runsettings), so the registry and Desktop here are the tests' own.
Public Class FrmMainTests

    ' Each test starts on a registry without the program's keys.
    Public Sub New()
        ' Passing False keeps the delete quiet when the key is already absent. Clearing all of
        ' Software\Classes removes the ProgID, the OpenWithProgids values and the right-click
        ' keys, so AreAssociationsSet starts out False.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Classes", False)
    End Sub

    ''' <summary>
    ''' Show is what raises the form's Load event, so the start-up work that the other tests check
    ''' happens here. Each caller disposes the returned form.
    ''' </summary>
    Private Shared Function StartForm() As FrmMain
        Dim form As New FrmMain()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' If the name is misspelled, GetMethod returns Nothing and Invoke fails with a
    ''' NullReferenceException. An exception thrown by the method itself arrives wrapped in a
    ''' TargetInvocationException.
    ''' </summary>
    Private Shared Sub CallPrivate(form As FrmMain, method As String, argument As String)
        GetType(FrmMain).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {argument})
    End Sub

    <Fact>
    Public Sub StartShowsMainWindowOnCreateTab()
        Using form As FrmMain = StartForm()
            Assert.True(form.Visible)
            Assert.Equal("CynoRel VZip — Compress + Encrypt", form.Text)
            Assert.NotNull(form.Icon)
            Assert.Equal(0, form.tabControl.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub StartRegistersOpenWithRightClickEntryAndDesktopShortcut()
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ' EnsureShortcuts skips a Desktop folder that does not exist and any VZip.lnk already
        ' there. Both are set up first, so the last assertion cannot fail on a missing folder or
        ' pass on an old shortcut.
        Directory.CreateDirectory(desktop)
        File.Delete(Path.Combine(desktop, "VZip.lnk"))

        StartForm().Dispose()

        Dim exe As String = Windows.Forms.Application.ExecutablePath
        For Each ext In {".zip", ".vzip"}
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Classes\" & ext & "\OpenWithProgids")
                Assert.Contains("VZip.Archive", key.GetValueNames())
            End Using
        Next
        For Each target In {"*", "Directory"}
            Assert.Equal("""" & exe & """ -zip ""%1""",
                         Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & target & "\shell\VZip\command", "", Nothing))
        Next
        ' Save writes the shortcut as text that names its TargetPath, so the exe path can be found
        ' with ReadAllText.
        Assert.Contains(exe, File.ReadAllText(Path.Combine(desktop, "VZip.lnk")))
    End Sub

    <Fact>
    Public Sub SetAsDefaultTurnsStatusGreenOnlyForThisExe()
        Using form As FrmMain = StartForm()
            ' On the registry cleared by the constructor the label is expected to be gray. It
            ' should turn green once RegisterAssociations has pointed both extensions at
            ' VZip.Archive.
            Assert.Equal(Color.Gray, form.lblAssocStatus.ForeColor)
        End Using

        FileAssociationHelper.RegisterAssociations()
        Using form As FrmMain = StartForm()
            Assert.Equal(Color.Green, form.lblAssocStatus.ForeColor)
        End Using

        ' The default must open with this exe, not with another copy of the program.
        Registry.SetValue("HKEY_CURRENT_USER\Software\Classes\VZip.Archive\shell\open\command", "", """/elsewhere/Vzip.exe"" ""%1""")
        ' Only the open command changed, and both extension defaults still name VZip.Archive. The
        ' False result therefore comes from the exact string comparison with OpenCommand.
        Assert.False(FileAssociationHelper.AreAssociationsSet())
    End Sub

    <Fact>
    Public Sub ZipArgumentFillsSourceAndDefaultOutput()
        Dim work As String = NewFolder()
        Dim file As String = Path.Combine(work, "report.docx")
        IO.File.WriteAllText(file, "x")
        Dim folder As String = Path.Combine(work, "My.Data")
        Directory.CreateDirectory(folder)

        Using form As FrmMain = StartForm()
            CallPrivate(form, "LoadSourceForZip", file)
            ' For report.docx in work, the expected output is report.vzip in the same folder, with
            ' the extension replaced.
            Assert.Equal(Path.Combine(work, "report.vzip"), form.txtZipOutput.Text)
            CallPrivate(form, "LoadSourceForZip", folder & Path.DirectorySeparatorChar)
            ' The trailing separator must be ignored, and the dot in My.Data is kept as part of
            ' the name: the expected output is My.Data.vzip, not My.vzip.
            Assert.Equal(Path.Combine(work, "My.Data.vzip"), form.txtZipOutput.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FileArgumentShowsItsModeForExtraction()
        Dim work As String = NewFolder()
        Dim source As String = Path.Combine(work, "a.txt")
        File.WriteAllText(source, "a")
        Dim open As String = Path.Combine(work, "open.vzip")
        ' An empty password writes flag byte 0 (mode 0), while "pass1234" writes flag 1 (mode 1).
        VZipHelper.CreateVZip(source, open, "")
        Dim locked As String = Path.Combine(work, "locked.vzip")
        VZipHelper.CreateVZip(source, locked, "pass1234")

        Using form As FrmMain = StartForm()
            CallPrivate(form, "LoadFileForExtraction", open)
            ' The expected extract folder is "Extracted_" plus the archive's name without its
            ' extension, placed beside the archive.
            Assert.Equal(Path.Combine(work, "Extracted_open"), form.txtUnzipOutput.Text)
            Assert.False(form.txtUnzipPassword.Enabled)
            CallPrivate(form, "LoadFileForExtraction", locked)
            Assert.True(form.txtUnzipPassword.Enabled)
            Assert.Contains("password protected", form.lblVZipValid.Text)
            CallPrivate(form, "LoadFileForExtraction", source)
            ' a.txt begins with neither "VZIP" nor "PK", so GetVZipMode gives -1 and the label is
            ' expected to turn red.
            Assert.Equal(Color.Red, form.lblVZipValid.ForeColor)
        End Using
    End Sub

End Class
