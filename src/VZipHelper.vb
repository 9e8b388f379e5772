Imports System.IO
Imports System.Linq
Imports System.Security.Cryptography
Imports System.Text
Imports ICSharpCode.SharpZipLib.Zip

' Reads and writes the program's own .vzip format and extracts standard .zip files.
' A .vzip file is: "VZIP", a version byte, a password flag (0 none, 1 set), a 16-byte salt,
' a 16-byte AES IV, a 32-byte key check, then a standard zip encrypted with AES-256 (CBC).
Public Module VZipHelper

    Private ReadOnly Signature As Byte() = Encoding.ASCII.GetBytes("VZIP")
    Private Const FormatVersion As Byte = 1
    Private Const HeaderSize As Integer = 4 + 1 + 1 + 16 + 16 + 32
    Private Const Iterations As Integer = 100000
    ' Without a password the key comes from this fixed key, so the file still opens in VZip only.
    Private Const ProgramKey As String = "CynoRel VZip :: no-password archive key :: v1"

    ' Packs a file, or a folder with everything under it, into one .vzip file.
    Public Sub CreateVZip(sourcePath As String, outputPath As String, password As String)
        Dim hasPassword As Boolean = password <> ""
        Dim salt(15) As Byte
        Using rng = RandomNumberGenerator.Create()
            rng.GetBytes(salt)
        End Using
        Dim derived As Byte() = DeriveKey(If(hasPassword, password, ProgramKey), salt)

        Using aes As Aes = Aes.Create()
            aes.Key = derived.Take(32).ToArray()
            aes.GenerateIV()
            Using fs As FileStream = File.Create(outputPath)
                fs.Write(Signature, 0, Signature.Length)
                fs.WriteByte(FormatVersion)
                fs.WriteByte(If(hasPassword, CByte(1), CByte(0)))
                fs.Write(salt, 0, salt.Length)
                fs.Write(aes.IV, 0, aes.IV.Length)
                fs.Write(derived, 32, 32)
                Using cs As New CryptoStream(fs, aes.CreateEncryptor(), CryptoStreamMode.Write)
                    Using zip As New ZipOutputStream(cs)
                        zip.IsStreamOwner = False
                        Dim factory As New ZipEntryFactory()
                        If Directory.Exists(sourcePath) Then
                            ' Entries are named relative to the folder, so its contents come back
                            ' directly inside the extract folder.
                            Dim root As String = sourcePath.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
                            For Each dirPath In Directory.GetDirectories(root, "*", SearchOption.AllDirectories)
                                zip.PutNextEntry(factory.MakeDirectoryEntry(dirPath.Substring(root.Length), False))
                            Next
                            For Each filePath In Directory.GetFiles(root, "*", SearchOption.AllDirectories)
                                AddFile(zip, factory, filePath, filePath.Substring(root.Length))
                            Next
                        Else
                            AddFile(zip, factory, sourcePath, Path.GetFileName(sourcePath))
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Sub

    Private Sub AddFile(zip As ZipOutputStream, factory As ZipEntryFactory, filePath As String, entryName As String)
        zip.PutNextEntry(factory.MakeFileEntry(filePath, entryName, True))
        Using input As FileStream = File.OpenRead(filePath)
            input.CopyTo(zip)
        End Using
        zip.CloseEntry()
    End Sub

    ' 0 = VZip without password, 1 = VZip with password, 2 = standard .zip, -1 = anything else.
    ' Decided from the file's first bytes only.
    Public Function GetVZipMode(filePath As String) As Integer
        Try
            Dim head(5) As Byte
            Dim count As Integer
            Using fs As FileStream = File.OpenRead(filePath)
                count = fs.Read(head, 0, head.Length)
            End Using
            If count = head.Length AndAlso head.Take(Signature.Length).SequenceEqual(Signature) AndAlso
               head(4) = FormatVersion AndAlso head(5) <= 1 Then
                Return head(5)
            End If
            ' "PK" followed by a local file header (3,4) or, for an empty zip, the end record (5,6)
            If count >= 4 AndAlso head(0) = &H50 AndAlso head(1) = &H4B AndAlso
               ((head(2) = 3 AndAlso head(3) = 4) OrElse (head(2) = 5 AndAlso head(3) = 6)) Then
                Return 2
            End If
        Catch
            ' A missing or unreadable file is simply not a supported archive.
        End Try
        Return -1
    End Function

    ' Extracts a VZip or a standard .zip (with its password, if it has one) into outputFolder.
    Public Sub ExtractAny(filePath As String, outputFolder As String, password As String)
        Select Case GetVZipMode(filePath)
            Case 0, 1
                ExtractVZip(filePath, outputFolder, password)
            Case 2
                Dim fz As New FastZip()
                If password <> "" Then fz.Password = password
                fz.ExtractZip(filePath, outputFolder, Nothing)
            Case Else
                Throw New InvalidDataException("Unsupported file format — only .vzip and .zip files can be extracted.")
        End Select
    End Sub

    Private Sub ExtractVZip(filePath As String, outputFolder As String, password As String)
        Using fs As FileStream = File.OpenRead(filePath)
            Dim header(HeaderSize - 1) As Byte
            If fs.Read(header, 0, HeaderSize) <> HeaderSize Then
                Throw New InvalidDataException("The VZip file is damaged (header is incomplete).")
            End If
            Dim hasPassword As Boolean = header(5) = 1
            If hasPassword AndAlso password = "" Then
                Throw New CryptographicException("This VZip file is password protected — enter its password.")
            End If
            Dim salt As Byte() = header.Skip(6).Take(16).ToArray()
            Dim derived As Byte() = DeriveKey(If(hasPassword, password, ProgramKey), salt)
            ' The key check is compared before anything is written, so a wrong password leaves no files.
            If Not derived.Skip(32).SequenceEqual(header.Skip(38).Take(32)) Then
                Throw New CryptographicException("Wrong password — this VZip file could not be decrypted.")
            End If

            Using aes As Aes = Aes.Create()
                aes.Key = derived.Take(32).ToArray()
                aes.IV = header.Skip(22).Take(16).ToArray()
                Using cs As New CryptoStream(fs, aes.CreateDecryptor(), CryptoStreamMode.Read)
                    Using zip As New ZipInputStream(cs)
                        Directory.CreateDirectory(outputFolder)
                        Dim entry As ZipEntry = zip.GetNextEntry()
                        While entry IsNot Nothing
                            Dim target As String = Path.Combine(outputFolder, entry.Name)
                            If entry.IsDirectory Then
                                Directory.CreateDirectory(target)
                            Else
                                Directory.CreateDirectory(Path.GetDirectoryName(target))
                                Using output As FileStream = File.Create(target)
                                    zip.CopyTo(output)
                                End Using
                            End If
                            entry = zip.GetNextEntry()
                        End While
                    End Using
                End Using
            End Using
        End Using
    End Sub

    ' 64 bytes from the password and salt: the first 32 are the AES key, the last 32 the key check.
    Private Function DeriveKey(password As String, salt As Byte()) As Byte()
        Using kdf As New Rfc2898DeriveBytes(password, salt, Iterations, HashAlgorithmName.SHA256)
            Return kdf.GetBytes(64)
        End Using
    End Function

End Module
