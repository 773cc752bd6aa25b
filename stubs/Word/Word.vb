' Stand-in for Microsoft Word driven through COM (Microsoft.Office.Interop.Word), as Doc2Rtf uses it:
' open a resume (RTF, .docx or plain text, whatever its extension) and save it as RTF or plain text.
' A RichTextBox holds the document. A binary Word 97-2003 .doc cannot be read here and raises a COMException.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Xml

Namespace Microsoft.Office.Interop.Word

    Public Enum WdSaveFormat
        wdFormatText = 2
        wdFormatRTF = 6
    End Enum

    Public Class Application
        Friend OpenDir As String = ""
        Friend Doc As Document
        Public ReadOnly Property Documents As New Documents(Me)

        Public ReadOnly Property ActiveDocument As Document
            Get
                If Doc Is Nothing Then Throw New COMException("This command is not available because no document is open.", &H800A1098)
                Return Doc
            End Get
        End Property

        Public Sub ChangeFileOpenDirectory(ByVal Path As String)
            OpenDir = Path
        End Sub

        Public Sub Quit(Optional ByRef SaveChanges As Object = Nothing)
            If Doc IsNot Nothing Then Doc.Close()
        End Sub

        ' Names are taken relative to the directory set by ChangeFileOpenDirectory; "\" is a separator.
        Friend Function FullPath(ByVal name As String) As String
            Dim p = IO.Path.Combine(OpenDir, name)
            If IO.Path.DirectorySeparatorChar = "/"c Then p = p.Replace("\"c, "/"c)
            Return IO.Path.GetFullPath(p)
        End Function
    End Class

    Public Class Documents
        Private ReadOnly app As Application
        Friend Sub New(ByVal a As Application)
            app = a
        End Sub

        Public Function Open(ByRef FileName As Object) As Document
            Dim d As New Document(app, app.FullPath(CStr(FileName)))
            app.Doc = d
            Return d
        End Function
    End Class

    Public Class Document
        Private ReadOnly app As Application
        Private ReadOnly box As New RichTextBox
        Private _name As String
        Private _format As WdSaveFormat

        Friend Sub New(ByVal a As Application, ByVal path As String)
            app = a
            _name = IO.Path.GetFileName(path)
            Dim data = File.ReadAllBytes(path)
            Dim head = Encoding.ASCII.GetString(data, 0, Math.Min(8, data.Length))
            If head.StartsWith("{\rtf") Then
                box.Rtf = Encoding.GetEncoding(28591).GetString(data)
                _format = WdSaveFormat.wdFormatRTF
            ElseIf head.StartsWith("PK" & ChrW(3) & ChrW(4)) Then
                ReadDocx(path)
                _format = WdSaveFormat.wdFormatRTF
            ElseIf Array.IndexOf(data, CByte(0), 0, Math.Min(data.Length, 4096)) >= 0 Then
                Throw New COMException("Word cannot open this file: the binary Word format is not supported here (" & _name & ").", &H800A1066)
            Else
                Try
                    box.Text = New UTF8Encoding(False, True).GetString(data)
                Catch ex As DecoderFallbackException
                    box.Text = Encoding.GetEncoding(1252).GetString(data)
                End Try
                _format = WdSaveFormat.wdFormatText
            End If
        End Sub

        ' Word 2007+ document: paragraphs, tabs, breaks and bold/italic/underline runs of word/document.xml.
        Private Sub ReadDocx(ByVal path As String)
            Dim x As New XmlDocument
            Using z As New Compression.ZipArchive(File.OpenRead(path)), s = z.GetEntry("word/document.xml").Open()
                x.Load(s)
            End Using
            Const W = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
            Dim ns As New XmlNamespaceManager(x.NameTable)
            ns.AddNamespace("w", W)
            Dim sb As New StringBuilder, marks As New List(Of Tuple(Of Integer, Integer, FontStyle))
            For Each p As XmlNode In x.SelectNodes("//w:body//w:p", ns)
                For Each r As XmlNode In p.SelectNodes(".//w:r", ns)
                    Dim start = sb.Length
                    For Each n As XmlNode In r.ChildNodes
                        Select Case n.LocalName
                            Case "t" : sb.Append(n.InnerText)
                            Case "tab" : sb.Append(vbTab)
                            Case "br", "cr" : sb.Append(vbLf)
                        End Select
                    Next
                    Dim st = FontStyle.Regular
                    If r.SelectSingleNode("w:rPr/w:b[not(@w:val='0' or @w:val='false')]", ns) IsNot Nothing Then st = st Or FontStyle.Bold
                    If r.SelectSingleNode("w:rPr/w:i[not(@w:val='0' or @w:val='false')]", ns) IsNot Nothing Then st = st Or FontStyle.Italic
                    If r.SelectSingleNode("w:rPr/w:u[not(@w:val='none')]", ns) IsNot Nothing Then st = st Or FontStyle.Underline
                    If st <> FontStyle.Regular AndAlso sb.Length > start Then marks.Add(Tuple.Create(start, sb.Length - start, st))
                Next
                sb.Append(vbLf)
            Next
            box.Text = sb.ToString
            For Each m In marks
                box.Select(m.Item1, m.Item2)
                box.SelectionFont = New Font(box.Font, m.Item3)
            Next
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property SaveFormat As Integer
            Get
                Return _format
            End Get
        End Property

        Public Sub SaveAs(ByRef FileName As Object, Optional ByRef FileFormat As Object = Nothing)
            Dim path = app.FullPath(CStr(FileName))
            If FileFormat IsNot Nothing Then _format = CType(FileFormat, WdSaveFormat)
            If _format = WdSaveFormat.wdFormatRTF Then
                File.WriteAllText(path, ToRtf(), Encoding.ASCII)
            Else
                File.WriteAllText(path, box.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
            End If
            _name = IO.Path.GetFileName(path)
        End Sub

        ' Written here rather than taken from RichTextBox.Rtf, which under Mono mis-escapes "\", braces and
        ' characters past Latin-1.
        Private Function ToRtf() As String
            Dim t = box.Text, fonts As New List(Of String) From {box.Font.Name}, colors As New List(Of Integer)
            Dim sb As New StringBuilder, last = ""
            For i = 0 To t.Length - 1
                If i = 0 OrElse t(i - 1) = vbLf Then
                    box.Select(i, 0)
                    sb.Append("\pard" & If(box.SelectionAlignment = HorizontalAlignment.Center, "\qc", If(box.SelectionAlignment = HorizontalAlignment.Right, "\qr", "")) & " ")
                End If
                Dim c = t(i)
                If c = vbLf Then sb.Append("\par" & vbCrLf) : Continue For
                box.Select(i, 1)
                Dim f = If(box.SelectionFont, box.Font), col = box.SelectionColor.ToArgb
                If fonts.IndexOf(f.Name) < 0 Then fonts.Add(f.Name)
                If col <> Color.Black.ToArgb AndAlso col <> 0 AndAlso colors.IndexOf(col) < 0 Then colors.Add(col)
                Dim fmt = "\plain\f" & fonts.IndexOf(f.Name) & "\fs" & CInt(f.SizeInPoints * 2) & If(f.Bold, "\b", "") & If(f.Italic, "\i", "") &
                    If(f.Underline, "\ul", "") & If(colors.Contains(col), "\cf" & (colors.IndexOf(col) + 1), "") & " "
                If fmt <> last Then sb.Append(fmt) : last = fmt
                Dim u = AscW(c)
                If c = "\"c OrElse c = "{"c OrElse c = "}"c Then
                    sb.Append("\" & c)
                ElseIf c = vbTab Then
                    sb.Append("\tab ")
                ElseIf u < 128 Then
                    sb.Append(c)
                Else
                    sb.Append("\u" & If(u > 32767, u - 65536, u) & "?")
                End If
            Next
            Return "{\rtf1\ansi\ansicpg1252\deff0{\fonttbl" & String.Concat(fonts.Select(Function(n, k) "{\f" & k & "\fnil " & n & ";}")) &
                "}{\colortbl ;" & String.Concat(colors.Select(Function(x) String.Format("\red{0}\green{1}\blue{2};", (x >> 16) And 255, (x >> 8) And 255, x And 255))) &
                "}" & vbCrLf & sb.ToString & "}"
        End Function

        Public Sub Close(Optional ByRef SaveChanges As Object = Nothing)
            If app.Doc Is Me Then app.Doc = Nothing
            box.Dispose()
        End Sub
    End Class

End Namespace
