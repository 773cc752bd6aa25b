' Stand-in for Internet Explorer automation (SHDocVw.InternetExplorer, ProgId InternetExplorer.Application),
' as frmSendMail uses it to print a mail: Navigate loads a local page (path or file: URL), ExecWB(OLECMDID_PRINT)
' prints the page's text (tags stripped) through a WinForms PrintDocument. Work is synchronous, so Busy is False
' once a call returns.
Imports System.Drawing.Printing
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace SHDocVw

    Public Enum OLECMDID
        OLECMDID_PRINT = 6
    End Enum

    Public Enum OLECMDEXECOPT
        OLECMDEXECOPT_DODEFAULT = 0
        OLECMDEXECOPT_PROMPTUSER = 1
        OLECMDEXECOPT_DONTPROMPTUSER = 2
    End Enum

    <ComVisible(True), ProgId("InternetExplorer.Application")>
    Public Class InternetExplorer
        Public Property MenuBar As Boolean = True
        Public Property ToolBar As Integer = 1
        Public Property StatusBar As Boolean = True
        Public Property Visible As Boolean
        Public Property Busy As Boolean
        Private pageText As String = ""
        Private lines As String()
        Private lineNo As Integer

        Public Sub Navigate(ByVal URL As String, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing,
                            Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
            Busy = True
            Try
                Dim path = URL
                If URL.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then path = New Uri(URL).LocalPath
                If IO.Path.DirectorySeparatorChar = "/"c Then path = path.Replace("\"c, "/"c)
                pageText = HtmlToText(IO.File.ReadAllText(path))
            Finally
                Busy = False
            End Try
        End Sub

        Friend Shared Function HtmlToText(ByVal html As String) As String
            Dim s = Regex.Replace(html, "<!--.*?-->|<(head|script|style|title)\b.*?</\1\s*>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\s+", " ")
            s = Regex.Replace(s, "<(br|/p|p|/div|div|/tr|/h\d|li|hr|/table)\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</t[dh]\s*>", vbTab, RegexOptions.IgnoreCase)
            s = WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""))
            Return Regex.Replace(Regex.Replace(s, " *\n *", vbLf), "\n{3,}", vbLf & vbLf).Trim(" "c, ChrW(10))
        End Function

        Public Sub ExecWB(ByVal cmdID As OLECMDID, ByVal cmdexecopt As OLECMDEXECOPT, Optional ByRef pvaIn As Object = Nothing, Optional ByRef pvaOut As Object = Nothing)
            If cmdID <> OLECMDID.OLECMDID_PRINT Then Throw New COMException("Command not supported.", &H80040100)
            Busy = True
            Try
                Using doc As New PrintDocument
                    AddHandler doc.PrintPage, AddressOf PrintPage
                    lines = pageText.Split(ChrW(10))
                    lineNo = 0
                    If cmdexecopt = OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER Then
                        doc.Print()
                    Else
                        Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                            If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
                        End Using
                    End If
                End Using
            Finally
                Busy = False
            End Try
        End Sub

        ' One page of text lines, each word-wrapped to the margin width. Mono's printer Graphics places and
        ' clips text in the wrong unit, so the page is drawn on a 200 dpi picture and the picture is printed.
        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Using f As New Font("Arial", 10), bmp As New Bitmap(e.PageBounds.Width * 2, e.PageBounds.Height * 2)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.ScaleTransform(2, 2)
                    Dim area As RectangleF = e.MarginBounds
                    Dim y = area.Top
                    Dim fmt As New StringFormat With {.Trimming = StringTrimming.Word}
                    Do While lineNo < lines.Length
                        Dim t = If(lines(lineNo) = "", " ", lines(lineNo).Replace(vbTab, "    "))
                        Dim h = g.MeasureString(t, f, CInt(area.Width), fmt).Height
                        If y + h > area.Bottom AndAlso y > area.Top Then Exit Do
                        g.DrawString(t, f, Brushes.Black, New RectangleF(area.Left, y, area.Width, h), fmt)
                        y += h
                        lineNo += 1
                    Loop
                End Using
                e.Graphics.PageUnit = GraphicsUnit.Display
                e.Graphics.DrawImage(bmp, -e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY, e.PageBounds.Width, e.PageBounds.Height)
                e.HasMorePages = lineNo < lines.Length
            End Using
        End Sub

        Public Sub Quit()
            pageText = ""
        End Sub
    End Class

End Namespace
