Imports ICSharpCode.SharpZipLib.Zip

' Jobs 2-4: create a VZip with and without a password, detect each kind of file, extract it.
Public Class VZipHelperTests

    <Fact>
    Public Sub FolderWithoutPasswordComesBackWhole()
        Dim work As String = NewFolder()
        Dim source As String = Path.Combine(work, "Data")
        ' The empty folder holds no files, so only the directory entries taken from GetDirectories
        ' carry it into the archive.
        Directory.CreateDirectory(Path.Combine(source, "sub", "empty"))
        File.WriteAllText(Path.Combine(source, "a.txt"), "alpha")
        File.WriteAllBytes(Path.Combine(source, "sub", "b.bin"), {0, 1, 2, 255})
        Dim archive As String = Path.Combine(work, "Data.vzip")

        VZipHelper.CreateVZip(source, archive, "")

        Assert.Equal(0, VZipHelper.GetVZipMode(archive))
        ' A plain zip reader must not open it.
        Assert.ThrowsAny(Of Exception)(Function() New ZipFile(archive))
        Dim output As String = Path.Combine(work, "out")
        ' The password is only used when the header's flag byte is 1. For this mode-0 file,
        ' "ignored" has no effect and the key comes from ProgramKey.
        VZipHelper.ExtractAny(archive, output, "ignored")
        Assert.Equal("alpha", File.ReadAllText(Path.Combine(output, "a.txt")))
        ' The bytes 0 and 255 confirm that binary content comes back unchanged through the zip and
        ' AES layers.
        Assert.Equal(New Byte() {0, 1, 2, 255}, File.ReadAllBytes(Path.Combine(output, "sub", "b.bin")))
        Assert.True(Directory.Exists(Path.Combine(output, "sub", "empty")))
    End Sub

    <Fact>
    Public Sub FileWithPasswordOpensOnlyWithIt()
        Dim work As String = NewFolder()
        Dim source As String = Path.Combine(work, "report.txt")
        File.WriteAllText(source, "secret report")
        Dim archive As String = Path.Combine(work, "report.vzip")

        VZipHelper.CreateVZip(source, archive, "pass1234")

        Assert.Equal(1, VZipHelper.GetVZipMode(archive))
        Dim output As String = Path.Combine(work, "out")
        ' "wrong" derives different bytes, so the key check fails before anything is written.
        Dim wrong = Assert.ThrowsAny(Of Exception)(Sub() VZipHelper.ExtractAny(archive, output, "wrong"))
        Assert.Contains("password", wrong.Message, StringComparison.OrdinalIgnoreCase)
        ' With the flag byte set to 1, an empty password throws before any key is derived.
        Assert.ThrowsAny(Of Exception)(Sub() VZipHelper.ExtractAny(archive, output, ""))
        ' Both failures throw before Directory.CreateDirectory, so the output folder was never
        ' made.
        Assert.False(Directory.Exists(output))
        VZipHelper.ExtractAny(archive, output, "pass1234")
        Assert.Equal("secret report", File.ReadAllText(Path.Combine(output, "report.txt")))
    End Sub

    <Fact>
    Public Sub StandardZipWithPasswordExtractsWithIt()
        Dim work As String = NewFolder()
        Dim archive As String = Path.Combine(work, "plain.zip")
        ' A standard zip starts with "PK" and a local file header, so GetVZipMode gives 2 and
        ' extraction goes through FastZip.
        Using zip As New ZipOutputStream(File.Create(archive))
            zip.Password = "zippw"
            zip.PutNextEntry(New ZipEntry("docs/c.txt"))
            Dim data As Byte() = Text.Encoding.UTF8.GetBytes("from zip")
            zip.Write(data, 0, data.Length)
        End Using

        Assert.Equal(2, VZipHelper.GetVZipMode(archive))
        Assert.ThrowsAny(Of Exception)(Sub() VZipHelper.ExtractAny(archive, Path.Combine(work, "bad"), "nope"))
        Dim output As String = Path.Combine(work, "out")
        VZipHelper.ExtractAny(archive, output, "zippw")
        ' The entry name "docs/c.txt" places the file in a docs subfolder of the output.
        Assert.Equal("from zip", File.ReadAllText(Path.Combine(output, "docs", "c.txt")))
    End Sub

    <Fact>
    Public Sub UnsupportedOrMissingFileIsRefused()
        Dim work As String = NewFolder()
        Dim other As String = Path.Combine(work, "notes.vzip")
        ' The content decides the mode, not the .vzip extension: these bytes are neither "VZIP"
        ' nor "PK".
        File.WriteAllText(other, "just text")

        Assert.Equal(-1, VZipHelper.GetVZipMode(other))
        ' File.OpenRead fails on a missing file, and the Catch turns that into -1.
        Assert.Equal(-1, VZipHelper.GetVZipMode(Path.Combine(work, "missing.zip")))
        ' Mode -1 falls to Case Else in ExtractAny, which throws InvalidDataException.
        Assert.Throws(Of InvalidDataException)(Sub() VZipHelper.ExtractAny(other, Path.Combine(work, "out"), ""))
    End Sub

End Class
