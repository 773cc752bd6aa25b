' Stand-in for the Windows Script Host shell (IWshRuntimeLibrary.WshShellClass / IWshShortcut), as the installer
' uses it to make shortcuts. Save writes the shortcut at its path as a small freedesktop-style entry naming the target.
Imports System.IO

Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Property Description As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShellClass
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut
        Private ReadOnly FullName As String
        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property Description As String = "" Implements IWshShortcut.Description
        Public Property IconLocation As String = "" Implements IWshShortcut.IconLocation

        Public Sub New(ByVal path As String)
            FullName = Fix(path)
        End Sub

        Private Shared Function Fix(ByVal p As String) As String
            Return If(Path.DirectorySeparatorChar = "/"c, p.Replace("\"c, "/"c), p)
        End Function

        Public Sub Save() Implements IWshShortcut.Save
            Dim target = Fix(TargetPath)
            Dim lines As New List(Of String) From {
                "[Desktop Entry]", "Type=Application",
                "Name=" & Path.GetFileNameWithoutExtension(FullName),
                "Comment=" & Description,
                "Exec=""" & target & """",
                "Path=" & Path.GetDirectoryName(target),
                "Target=" & target}
            If IconLocation <> "" Then lines.Add("Icon=" & Fix(IconLocation.Split(","c)(0)))
            File.WriteAllLines(FullName, lines)
        End Sub
    End Class

End Namespace
