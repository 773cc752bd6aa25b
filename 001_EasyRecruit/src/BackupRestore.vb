Imports System.IO
Imports System.IO.Compression

Public Class BackupRestore
    ' Writes <strFolder>\<strName>.ber: a zip of the data folder (the database and the resumes).
    ' The shared connection is closed first so the database file is complete; the caller reopens it.
    Public Function backup(ByVal strDataDir As String, ByVal strFolder As String, ByVal strName As String) As Boolean
        MyCon.CloseConnection()
        Using zip As ZipArchive = ZipFile.Open(Path.Combine(strFolder, strName & ".ber"), ZipArchiveMode.Create)
            For Each strDir As String In DataDirs(strDataDir)
                For Each strFile As String In Directory.GetFiles(strDir, "*", SearchOption.AllDirectories)
                    zip.CreateEntryFromFile(strFile, strFile.Substring(strDir.Length + 1).Replace(Path.DirectorySeparatorChar, "/"c))
                Next
            Next
        End Using
        Return True
    End Function

    ' Puts the files of a .ber back into the data folder, over the ones there.
    Public Function Restore(ByVal strBerFile As String, ByVal strDataDir As String) As Boolean
        MyCon.CloseConnection()
        Dim dirs As List(Of String) = DataDirs(strDataDir)
        If dirs.Count = 0 Then dirs.Add(LocalPath(strDataDir))
        Using zip As ZipArchive = ZipFile.OpenRead(strBerFile)
            For Each entry As ZipArchiveEntry In zip.Entries
                If entry.Name = "" Then Continue For
                Dim strRelative As String = entry.FullName.Replace("/"c, Path.DirectorySeparatorChar)
                Dim strTarget As String = Path.Combine(dirs(0), strRelative)
                ' A file that is already there is replaced where it is.
                For Each strDir As String In dirs
                    If File.Exists(Path.Combine(strDir, strRelative)) Then strTarget = Path.Combine(strDir, strRelative) : Exit For
                Next
                Directory.CreateDirectory(Path.GetDirectoryName(strTarget))
                entry.ExtractToFile(strTarget, True)
            Next
        End Using
        Return True
    End Function

    ' The data folder, named without regard to case as on Windows: where file names are case-sensitive,
    ' the program's "data" (database) and "Data" (resumes) are two folders that together hold the data.
    ' The folder spelt exactly as given comes first.
    Private Function DataDirs(ByVal strDataDir As String) As List(Of String)
        Dim strLocal As String = LocalPath(strDataDir)
        Dim strName As String = Path.GetFileName(strLocal)
        Dim dirs As New List(Of String)
        For Each strDir As String In Directory.GetDirectories(Path.GetDirectoryName(strLocal))
            If String.Equals(Path.GetFileName(strDir), strName, StringComparison.OrdinalIgnoreCase) Then
                If Path.GetFileName(strDir) = strName Then dirs.Insert(0, strDir) Else dirs.Add(strDir)
            End If
        Next
        Return dirs
    End Function

    Private Function LocalPath(ByVal strPath As String) As String
        Return strPath.Replace("\"c, Path.DirectorySeparatorChar).TrimEnd(Path.DirectorySeparatorChar)
    End Function
End Class
