Imports System.IO
Imports System.IO.Compression

Public Class BackupRestore
    ' Writes <strFolder>\<strName>.ber: a zip of the data folder (the database and the resumes).
    ' The shared connection is closed first so the database file is complete; the caller reopens it.
    Public Function backup(ByVal strDataDir As String, ByVal strFolder As String, ByVal strName As String) As Boolean
        MyCon.CloseConnection()
        ZipFile.CreateFromDirectory(strDataDir, Path.Combine(strFolder, strName & ".ber"))
        Return True
    End Function

    ' Puts the files of a .ber back into the data folder, over the ones there.
    Public Function Restore(ByVal strBerFile As String, ByVal strDataDir As String) As Boolean
        MyCon.CloseConnection()
        Using zip As ZipArchive = ZipFile.OpenRead(strBerFile)
            For Each entry As ZipArchiveEntry In zip.Entries
                Dim strTarget As String = Path.Combine(strDataDir, entry.FullName)
                Directory.CreateDirectory(Path.GetDirectoryName(strTarget))
                If entry.Name <> "" Then entry.ExtractToFile(strTarget, True)
            Next
        End Using
        Return True
    End Function
End Class
