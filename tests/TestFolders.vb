' A new empty folder for each test that needs files.
Module TestFolders

    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "vzip-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Module
