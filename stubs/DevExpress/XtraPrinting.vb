' Stand-in for DevExpress.XtraPrinting (document pages, PrintingSystem, PrintableComponentLink, PrintControl):
' a document is a list of pages of positioned bricks in hundredths of an inch, drawn with GDI+,
' printed through PrintDocument and exported as HTML, text, CSV, RTF or PNG images.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace DevExpress.XtraPrinting
    <Flags> Public Enum BorderSide
        None = 0
        Left = 1
        Top = 2
        Right = 4
        Bottom = 8
        All = 15
    End Enum
    Public Enum TextAlignment
        TopLeft = 1
        TopCenter = 2
        TopRight = 4
        MiddleLeft = 16
        MiddleCenter = 32
        MiddleRight = 64
        BottomLeft = 256
        BottomCenter = 512
        BottomRight = 1024
    End Enum
    Public Enum ImageSizeMode
        Normal
        StretchImage
        ZoomImage
        CenterImage
    End Enum
    Public Enum PageInfo
        None
        Number
        NumberOfTotal
        DateTime
    End Enum
    Public Enum PrintingSystemCommand
        None
        Customize
        DocumentMap
        EditPageHF
        ExportCsv
        ExportFile
        ExportGraphic
        ExportHtm
        ExportMht
        ExportPdf
        ExportRtf
        ExportTxt
        ExportXls
        FillBackground
        Find
        HandTool
        Magnifier
        MultiplePages
        PageLayoutContinuous
        PageLayoutFacing
        PageSetup
        Print
        PrintDirect
        SendCsv
        SendFile
        SendGraphic
        SendMht
        SendPdf
        SendRtf
        SendTxt
        SendXls
        ShowFirstPage
        ShowLastPage
        ShowNextPage
        ShowPrevPage
        Watermark
        ZoomIn
        ZoomOut
    End Enum

    Public Structure PaddingInfo
        Public Left, Right, Top, Bottom As Integer, Dpi As Single
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer, dpi As Single)
            Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom : Me.Dpi = dpi
        End Sub
        ' Inner rectangle in hundredths of an inch.
        Friend Function Deflate(r As RectangleF) As RectangleF
            Dim k = If(Dpi > 0, 100.0F / Dpi, 1.0F)
            Return New RectangleF(r.X + Left * k, r.Y + Top * k, r.Width - (Left + Right) * k, r.Height - (Top + Bottom) * k)
        End Function
    End Structure

    ' One drawn piece of a page: box, text or picture.
    Public Class Brick
        Public Rect As RectangleF, Text As String = "", Font As Font, ForeColor As Color = Color.Black
        Public BackColor As Color = Color.Transparent, BorderColor As Color = Color.Black, Borders As BorderSide
        Public BorderWidth As Single = 1, Alignment As TextAlignment = TextAlignment.TopLeft, Padding As PaddingInfo
        Public Image As Image, Sizing As ImageSizeMode, Info As PageInfo, Format As String = ""

        Public Function GetText(pageNo As Integer, total As Integer) As String
            Select Case Info
                Case PageInfo.Number : Return String.Format(If(Format = "", "{0}", Format), pageNo, total)
                Case PageInfo.NumberOfTotal : Return String.Format(If(Format = "", "{0} of {1}", Format), pageNo, total)
                Case PageInfo.DateTime : Return String.Format(If(Format = "", "{0:d}", Format), Date.Now)
            End Select
            Return Text
        End Function

        Friend Function HAlign() As StringAlignment
            Dim a = CInt(Alignment)
            If (a And (2 Or 32 Or 512)) <> 0 Then Return StringAlignment.Center
            If (a And (4 Or 64 Or 1024)) <> 0 Then Return StringAlignment.Far
            Return StringAlignment.Near
        End Function
        Friend Function VAlign() As StringAlignment
            Dim a = CInt(Alignment)
            If (a And (16 Or 32 Or 64)) <> 0 Then Return StringAlignment.Center
            If (a And (256 Or 512 Or 1024)) <> 0 Then Return StringAlignment.Far
            Return StringAlignment.Near
        End Function

        ' Where the picture goes inside the brick, in page units.
        Friend Function ImageRect() As RectangleF
            Dim w = Image.Width * 100.0F / Math.Max(1.0F, Image.HorizontalResolution)
            Dim h = Image.Height * 100.0F / Math.Max(1.0F, Image.VerticalResolution)
            Select Case Sizing
                Case ImageSizeMode.StretchImage : Return Rect
                Case ImageSizeMode.ZoomImage
                    Dim k = Math.Min(Rect.Width / w, Rect.Height / h)
                    w *= k : h *= k
                    Return New RectangleF(Rect.X + (Rect.Width - w) / 2, Rect.Y + (Rect.Height - h) / 2, w, h)
                Case ImageSizeMode.CenterImage
                    Return New RectangleF(Rect.X + (Rect.Width - w) / 2, Rect.Y + (Rect.Height - h) / 2, w, h)
            End Select
            Return New RectangleF(Rect.X, Rect.Y, w, h)
        End Function

        ' Fonts sized in page units, so text follows the page scale (points would be scaled twice).
        Private Shared ReadOnly worldFonts As New Dictionary(Of Font, Font)
        Private Shared Function WorldFont(f As Font) As Font
            Dim w As Font = Nothing
            If Not worldFonts.TryGetValue(f, w) Then
                w = New Font(f.FontFamily, f.SizeInPoints * 100 / 72, f.Style, GraphicsUnit.World)
                worldFonts(f) = w
            End If
            Return w
        End Function

        ' Draws on a Graphics whose world unit is 1/100 inch.
        Public Sub Draw(g As Graphics, pageNo As Integer, total As Integer)
            If BackColor.A > 0 Then
                Using br As New SolidBrush(BackColor) : g.FillRectangle(br, Rect) : End Using
            End If
            If Image IsNot Nothing Then
                Dim st = g.Save()
                g.SetClip(Rect, System.Drawing.Drawing2D.CombineMode.Intersect)
                g.DrawImage(Image, ImageRect())
                g.Restore(st)
            End If
            Dim t = GetText(pageNo, total)
            If t <> "" AndAlso Font IsNot Nothing Then
                Using sf As New StringFormat, br As New SolidBrush(ForeColor)
                    sf.Alignment = HAlign() : sf.LineAlignment = VAlign() : sf.Trimming = StringTrimming.Character
                    g.DrawString(t, WorldFont(Font), br, Padding.Deflate(Rect), sf)
                End Using
            End If
            If Borders <> BorderSide.None AndAlso BorderColor.A > 0 Then
                Using p As New Pen(BorderColor, BorderWidth)
                    Dim r = Rect
                    If (Borders And BorderSide.Left) <> 0 Then g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom)
                    If (Borders And BorderSide.Top) <> 0 Then g.DrawLine(p, r.Left, r.Top, r.Right, r.Top)
                    If (Borders And BorderSide.Right) <> 0 Then g.DrawLine(p, r.Right, r.Top, r.Right, r.Bottom)
                    If (Borders And BorderSide.Bottom) <> 0 Then g.DrawLine(p, r.Left, r.Bottom, r.Right, r.Bottom)
                End Using
            End If
        End Sub

        Private Shared Function U(v As Single) As String
            Return (v / 100).ToString("0.###", CultureInfo.InvariantCulture) & "in"
        End Function
        Private Shared Function Css(c As Color) As String
            Return String.Format("#{0:x2}{1:x2}{2:x2}", c.R, c.G, c.B)
        End Function

        Friend Function ToHtml(pageNo As Integer, total As Integer) As String
            Dim sb As New StringBuilder
            sb.AppendFormat("<div style=""position:absolute;left:{0};top:{1};width:{2};height:{3};overflow:hidden;box-sizing:border-box;", U(Rect.X), U(Rect.Y), U(Rect.Width), U(Rect.Height))
            If BackColor.A > 0 Then sb.Append("background:" & Css(BackColor) & ";")
            For Each s In {BorderSide.Left, BorderSide.Top, BorderSide.Right, BorderSide.Bottom}
                If (Borders And s) <> 0 Then sb.AppendFormat("border-{0}:{1}px solid {2};", s.ToString.ToLower, Math.Max(1, CInt(BorderWidth)), Css(BorderColor))
            Next
            Dim t = GetText(pageNo, total)
            If t <> "" AndAlso Font IsNot Nothing Then
                Dim k = If(Padding.Dpi > 0, 100.0F / Padding.Dpi, 1.0F)
                Dim fl = {"flex-start", "center", "flex-end"}
                sb.AppendFormat("display:flex;align-items:{0};justify-content:{1};", fl(VAlign()), fl(HAlign()))
                sb.AppendFormat("text-align:{0};padding:{1} {2} {3} {4};white-space:pre-wrap;color:{5};font:{6}{7}{8}pt '{9}'", {"left", "center", "right"}(HAlign()),
                    U(Padding.Top * k), U(Padding.Right * k), U(Padding.Bottom * k), U(Padding.Left * k), Css(ForeColor),
                    If(Font.Italic, "italic ", ""), If(Font.Bold, "bold ", ""), Font.SizeInPoints.ToString(CultureInfo.InvariantCulture), Font.Name)
                sb.Append(""">" & System.Net.WebUtility.HtmlEncode(t))
            Else
                sb.Append(""">")
            End If
            If Image IsNot Nothing Then
                Using ms As New MemoryStream
                    Using bmp As New Bitmap(Image) : bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png) : End Using
                    Dim ir = ImageRect()
                    sb.AppendFormat("<img style=""position:absolute;left:{0};top:{1};width:{2};height:{3}"" src=""data:image/png;base64,{4}"">",
                        U(ir.X - Rect.X), U(ir.Y - Rect.Y), U(ir.Width), U(ir.Height), Convert.ToBase64String(ms.ToArray))
                End Using
            End If
            Return sb.Append("</div>").ToString
        End Function
    End Class

    Public Class Page
        Public ReadOnly Bricks As New List(Of Brick)
        Public PageSize As SizeF = New SizeF(850, 1100)

        Public Sub Draw(g As Graphics, pageNo As Integer, total As Integer)
            g.FillRectangle(Brushes.White, 0, 0, PageSize.Width, PageSize.Height)
            For Each b In Bricks : b.Draw(g, pageNo, total) : Next
        End Sub

        ' Texts grouped into lines by their top edge, each line left to right.
        Friend Function Lines(pageNo As Integer, total As Integer) As List(Of List(Of Brick))
            Dim res As New List(Of List(Of Brick))
            For Each b In Bricks.Where(Function(x) x.GetText(pageNo, total).Trim <> "").OrderBy(Function(x) x.Rect.Top).ThenBy(Function(x) x.Rect.Left)
                If res.Count = 0 OrElse b.Rect.Top - res.Last()(0).Rect.Top > 4 Then res.Add(New List(Of Brick))
                res.Last().Add(b)
            Next
            For Each l In res : l.Sort(Function(a, c) a.Rect.Left.CompareTo(c.Rect.Left)) : Next
            Return res
        End Function
    End Class

    Public Class PrintingSystem
        Inherits System.ComponentModel.Component
        Implements ISupportInitialize
        Public ReadOnly Property Links As New ArrayList
        Public ReadOnly Property Pages As New List(Of Page)
        Public Event DocumentChanged As EventHandler
        ' Printer and paper picked in Page Setup (orientation follows the document's pages).
        Private settings As PageSettings

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Friend Sub SetPages(p As List(Of Page))
            Pages.Clear() : Pages.AddRange(p)
            RaiseEvent DocumentChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub ShowPreviewDialog()
            Using f As New PreviewForm(Me) : f.ShowDialog() : End Using
        End Sub

        Public Sub PageSetup()
            If settings Is Nothing Then settings = New PageSettings
            Using d As New PageSetupDialog With {.PageSettings = settings, .AllowMargins = False}
                d.ShowDialog()
            End Using
        End Sub

        ' Prints every page (or the range picked in the print dialog) at its real size.
        Public Sub Print(Optional showDialog As Boolean = True)
            If Pages.Count = 0 Then Return
            Using doc As New PrintDocument
                doc.DocumentName = "Report"
                If settings IsNot Nothing Then doc.PrinterSettings = settings.PrinterSettings : doc.DefaultPageSettings.PaperSize = settings.PaperSize
                doc.DefaultPageSettings.Landscape = Pages(0).PageSize.Width > Pages(0).PageSize.Height
                doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
                doc.PrinterSettings.MinimumPage = 1 : doc.PrinterSettings.MaximumPage = Pages.Count
                doc.PrinterSettings.FromPage = 1 : doc.PrinterSettings.ToPage = Pages.Count
                Dim idx = 0, last = Pages.Count
                AddHandler doc.BeginPrint, Sub()
                                               idx = 0 : last = Pages.Count
                                               If doc.PrinterSettings.PrintRange = PrintRange.SomePages Then
                                                   idx = Math.Max(0, doc.PrinterSettings.FromPage - 1) : last = Math.Min(Pages.Count, doc.PrinterSettings.ToPage)
                                               End If
                                           End Sub
                ' Mono's printer Graphics places and clips text in the wrong unit, so each page is drawn on a
                ' 200 dpi picture, as the preview draws it, and the picture is printed.
                AddHandler doc.PrintPage, Sub(s, e)
                                              Dim p = Pages(idx)
                                              Using bmp As New Bitmap(CInt(p.PageSize.Width * 2), CInt(p.PageSize.Height * 2))
                                                  Using g = Graphics.FromImage(bmp)
                                                      g.ScaleTransform(2, 2)
                                                      p.Draw(g, idx + 1, Pages.Count)
                                                  End Using
                                                  e.Graphics.PageUnit = GraphicsUnit.Display
                                                  e.Graphics.DrawImage(bmp, -e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY, p.PageSize.Width, p.PageSize.Height)
                                              End Using
                                              idx += 1
                                              e.HasMorePages = idx < last
                                          End Sub
                If showDialog Then
                    Using d As New PrintDialog With {.Document = doc, .AllowSomePages = True, .UseEXDialog = True}
                        If d.ShowDialog() <> DialogResult.OK Then Return
                    End Using
                End If
                doc.Print()
            End Using
        End Sub

        ' Export by file extension: .htm/.html/.mht, .txt, .csv/.xls, .rtf, or an image type (one file per page).
        Public Sub ExportToFile(path As String)
            Dim n = Pages.Count, sb As New StringBuilder
            Select Case IO.Path.GetExtension(path).ToLower
                Case ".htm", ".html", ".mht"
                    sb.Append("<html><head><meta charset=""utf-8""><title>Report</title></head><body style=""background:#888;margin:0"">")
                    For i = 0 To n - 1
                        Dim p = Pages(i)
                        sb.AppendFormat(CultureInfo.InvariantCulture, "<div style=""position:relative;background:#fff;margin:10px auto;width:{0}in;height:{1}in;overflow:hidden"">", p.PageSize.Width / 100, p.PageSize.Height / 100)
                        For Each b In p.Bricks : sb.Append(b.ToHtml(i + 1, n)) : Next
                        sb.Append("</div>")
                    Next
                    File.WriteAllText(path, sb.Append("</body></html>").ToString, Encoding.UTF8)
                Case ".txt"
                    For i = 0 To n - 1
                        For Each l In Pages(i).Lines(i + 1, n)
                            Dim line As New StringBuilder
                            For Each b In l
                                Dim col = CInt(b.Rect.Left / 8)
                                line.Append(If(line.Length < col, New String(" "c, col - line.Length), If(line.Length > 0, " ", "")))
                                line.Append(Flat(b, i, n))
                            Next
                            sb.AppendLine(line.ToString.TrimEnd)
                        Next
                        If i < n - 1 Then sb.AppendLine(vbFormFeed)
                    Next
                    File.WriteAllText(path, sb.ToString, Encoding.UTF8)
                Case ".csv", ".xls"
                    For i = 0 To n - 1
                        For Each l In Pages(i).Lines(i + 1, n)
                            sb.AppendLine(String.Join(",", l.Select(Function(b) """" & Flat(b, i, n).Replace("""", """""") & """")))
                        Next
                    Next
                    File.WriteAllText(path, sb.ToString, Encoding.UTF8)
                Case ".rtf"
                    sb.Append("{\rtf1\ansi\deff0{\fonttbl{\f0 Tahoma;}}\fs18 ")
                    For i = 0 To n - 1
                        For Each l In Pages(i).Lines(i + 1, n)
                            sb.Append(RtfText(String.Join(vbTab, l.Select(Function(b) Flat(b, i, n))))).Append("\par ")
                        Next
                        If i < n - 1 Then sb.Append("\page ")
                    Next
                    File.WriteAllText(path, sb.Append("}").ToString, Encoding.ASCII)
                Case Else
                    For i = 0 To n - 1
                        Dim p = Pages(i)
                        Using bmp As New Bitmap(CInt(p.PageSize.Width), CInt(p.PageSize.Height))
                            bmp.SetResolution(100, 100)
                            Using g = Graphics.FromImage(bmp)
                                p.Draw(g, i + 1, n)
                            End Using
                            Dim f = If(n = 1, path, IO.Path.Combine(IO.Path.GetDirectoryName(IO.Path.GetFullPath(path)), IO.Path.GetFileNameWithoutExtension(path) & "_" & (i + 1) & IO.Path.GetExtension(path)))
                            bmp.Save(f, ImageFormatOf(path))
                        End Using
                    Next
            End Select
        End Sub

        Private Shared Function Flat(b As Brick, i As Integer, n As Integer) As String
            Return b.GetText(i + 1, n).Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ")
        End Function
        Private Shared Function RtfText(s As String) As String
            Dim sb As New StringBuilder
            For Each ch In s
                Select Case ch
                    Case "\"c, "{"c, "}"c : sb.Append("\"c).Append(ch)
                    Case vbTab(0) : sb.Append("\tab ")
                    Case Else
                        If AscW(ch) > 127 Then sb.Append("\u" & AscW(ch) & "?") Else sb.Append(ch)
                End Select
            Next
            Return sb.ToString
        End Function
        Private Shared Function ImageFormatOf(path As String) As System.Drawing.Imaging.ImageFormat
            Select Case IO.Path.GetExtension(path).ToLower
                Case ".bmp" : Return System.Drawing.Imaging.ImageFormat.Bmp
                Case ".jpg", ".jpeg" : Return System.Drawing.Imaging.ImageFormat.Jpeg
                Case ".gif" : Return System.Drawing.Imaging.ImageFormat.Gif
                Case ".tif", ".tiff" : Return System.Drawing.Imaging.ImageFormat.Tiff
            End Select
            Return System.Drawing.Imaging.ImageFormat.Png
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Prints a component; for a grid, its visible columns and rows as a plain table.
    Public Class PrintableComponentLink
        Inherits System.ComponentModel.Component
        Public Property Component As Object
        Public Property ImageStream As Object
        Public Property PrintingSystem As PrintingSystem
        Public ReadOnly Property Margins As New Margins(100, 100, 100, 100)

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub CreateDocument()
            If PrintingSystem Is Nothing Then PrintingSystem = New PrintingSystem
            Dim caps As New List(Of String), widths As New List(Of Single), data As New List(Of String())
            ReadGrid(Component, caps, widths, data)
            PrintingSystem.SetPages(Layout(caps, widths, data))
        End Sub

        ' Columns and rows as the grid's main view shows them, else its data source as is.
        Private Shared Sub ReadGrid(grid As Object, caps As List(Of String), widths As List(Of Single), data As List(Of String()))
            If grid Is Nothing Then Return
            Try
                Dim view As Object = grid.MainView
                Dim cols As New List(Of Object)
                For Each c As Object In view.Columns
                    If c.Visible Then cols.Add(c)
                Next
                cols = cols.OrderBy(Function(c) CInt(c.VisibleIndex)).ToList
                For Each c In cols
                    caps.Add(If(CStr(c.Caption) <> "", CStr(c.Caption), CStr(c.FieldName)))
                    widths.Add(Math.Max(20, CSng(c.Width)))
                Next
                For i = 0 To CInt(view.RowCount) - 1
                    Dim r(cols.Count - 1) As String
                    For j = 0 To cols.Count - 1
                        Dim v As Object = view.GetRowCellValue(i, cols(j).FieldName)
                        r(j) = If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
                    Next
                    data.Add(r)
                Next
                If cols.Count > 0 Then Return
            Catch
            End Try
            caps.Clear() : widths.Clear() : data.Clear()
            Dim src As Object = Nothing, member As String = ""
            Try
                src = grid.DataSource : member = CStr(grid.DataMember)
            Catch
            End Try
            Dim t As DataView = Nothing
            If TypeOf src Is DataView Then t = src
            If TypeOf src Is DataTable Then t = DirectCast(src, DataTable).DefaultView
            If TypeOf src Is DataSet Then
                Dim ds = DirectCast(src, DataSet)
                If member <> "" AndAlso ds.Tables.Contains(member) Then t = ds.Tables(member).DefaultView Else If ds.Tables.Count > 0 Then t = ds.Tables(0).DefaultView
            End If
            If t Is Nothing Then Return
            For Each c As DataColumn In t.Table.Columns : caps.Add(c.ColumnName) : widths.Add(100) : Next
            For Each rv As DataRowView In t
                data.Add(rv.Row.ItemArray.Select(Function(v) If(IsDBNull(v), "", v.ToString)).ToArray)
            Next
        End Sub

        Private Function Layout(caps As List(Of String), widths As List(Of Single), data As List(Of String())) As List(Of Page)
            Dim total = widths.Sum, landscape = total > 650 + 0.3F * 650
            Dim pw As Single = If(landscape, 1100, 850), ph As Single = If(landscape, 850, 1100)
            Dim cw = pw - Margins.Left - Margins.Right
            Dim k = If(total > cw, cw / total, 1.0F)
            Dim fnt As New Font("Tahoma", 8.25F), bold As New Font("Tahoma", 8.25F, FontStyle.Bold)
            Dim pages As New List(Of Page), pg As Page = Nothing, y As Single = 0
            Dim pad As New PaddingInfo(2, 2, 0, 0, 100)
            Dim addRow = Sub(cells As String(), hdr As Boolean)
                             Dim x As Single = Margins.Left, h As Single = If(hdr, 22, 18)
                             For j = 0 To cells.Length - 1
                                 pg.Bricks.Add(New Brick With {.Rect = New RectangleF(x, y, widths(j) * k, h), .Text = cells(j), .Font = If(hdr, bold, fnt),
                                     .BackColor = If(hdr, Color.Gainsboro, Color.Transparent), .Borders = BorderSide.All, .BorderColor = Color.Gray,
                                     .Alignment = If(hdr, TextAlignment.MiddleCenter, TextAlignment.MiddleLeft), .Padding = pad})
                                 x += widths(j) * k
                             Next
                             y += h
                         End Sub
            Dim newPage = Sub()
                              pg = New Page With {.PageSize = New SizeF(pw, ph)}
                              pages.Add(pg) : y = Margins.Top
                              pg.Bricks.Add(New Brick With {.Rect = New RectangleF(Margins.Left, ph - Margins.Bottom + 2, cw, 18), .Font = fnt,
                                  .Info = PageInfo.NumberOfTotal, .Format = "Page {0} of {1}", .Alignment = TextAlignment.TopCenter})
                              If caps.Count > 0 Then addRow(caps.ToArray, True)
                          End Sub
            newPage()
            For Each r In data
                If y + 18 > ph - Margins.Bottom Then newPage()
                addRow(r, False)
            Next
            Return pages
        End Function
    End Class

    ' The modal preview window ShowPreviewDialog opens.
    Friend Class PreviewForm
        Inherits Form
        Private ReadOnly pc As New Control.PrintControl
        Private ReadOnly bar As New ToolStrip, status As New StatusStrip, lbl As New ToolStripStatusLabel
        Private ReadOnly cmds As New Dictionary(Of ToolStripItem, PrintingSystemCommand)

        Public Sub New(ps As PrintingSystem)
            Text = "Preview" : Size = New Size(900, 720) : StartPosition = FormStartPosition.CenterParent
            ShowInTaskbar = False : KeyPreview = True
            pc.Dock = DockStyle.Fill
            For Each c In {"Print...", "Print", "Page Setup...", "|", "Zoom In", "Zoom Out", "|", "First Page", "Previous Page", "Next Page", "Last Page", "|", "Export..."}
                If c = "|" Then bar.Items.Add(New ToolStripSeparator) : Continue For
                Dim it = bar.Items.Add(c)
                cmds(it) = {PrintingSystemCommand.Print, PrintingSystemCommand.PrintDirect, PrintingSystemCommand.PageSetup,
                            PrintingSystemCommand.ZoomIn, PrintingSystemCommand.ZoomOut, PrintingSystemCommand.ShowFirstPage,
                            PrintingSystemCommand.ShowPrevPage, PrintingSystemCommand.ShowNextPage, PrintingSystemCommand.ShowLastPage,
                            PrintingSystemCommand.ExportFile}(cmds.Count)
                AddHandler it.Click, Sub(s, e) pc.ExecCommand(cmds(DirectCast(s, ToolStripItem)))
            Next
            Dim close = bar.Items.Add("Close")
            AddHandler close.Click, Sub() Me.Close()
            status.Items.Add(lbl)
            Controls.Add(pc) : Controls.Add(bar) : Controls.Add(status)
            AddHandler pc.StateChanged, Sub() UpdateState()
            pc.PrintingSystem = ps
        End Sub

        Private Sub UpdateState()
            For Each kv In cmds : kv.Key.Enabled = pc.CanExecute(kv.Value) : Next
            lbl.Text = If(pc.PageCount = 0, "No pages", String.Format("Page {0} of {1}   Zoom {2:0}%", pc.SelectedPageIndex + 1, pc.PageCount, pc.Zoom * 100))
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then Close()
            MyBase.OnKeyDown(e)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraPrinting.Control
    ' Shows the PrintingSystem's pages one under another, scrollable and zoomable, and runs the preview commands.
    Public Class PrintControl
        Inherits UserControl
        Private ps As PrintingSystem
        Private ReadOnly view As New PageView(Me)
        Private z As Single = 1
        Public Property IsMetric As Boolean
        Public Event StateChanged As EventHandler

        Public Sub New()
            view.Dock = DockStyle.Fill
            Controls.Add(view)
        End Sub

        Public Property PrintingSystem As PrintingSystem
            Get
                Return ps
            End Get
            Set(value As PrintingSystem)
                If ps IsNot Nothing Then RemoveHandler ps.DocumentChanged, AddressOf DocChanged
                ps = value
                If ps IsNot Nothing Then AddHandler ps.DocumentChanged, AddressOf DocChanged
                DocChanged(Nothing, EventArgs.Empty)
            End Set
        End Property

        Private Sub DocChanged(sender As Object, e As EventArgs)
            view.Relayout() : view.AutoScrollPosition = Point.Empty
            OnStateChanged()
        End Sub
        Friend Sub OnStateChanged()
            RaiseEvent StateChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property PageCount As Integer
            Get
                Return If(ps Is Nothing, 0, ps.Pages.Count)
            End Get
        End Property
        Public Property Zoom As Single
            Get
                Return z
            End Get
            Set(value As Single)
                Dim i = SelectedPageIndex
                z = Math.Max(0.1F, Math.Min(5, value))
                view.Relayout() : SelectedPageIndex = i
                OnStateChanged()
            End Set
        End Property
        Public Property SelectedPageIndex As Integer
            Get
                Return view.TopPage
            End Get
            Set(value As Integer)
                If PageCount = 0 Then Return
                view.ShowPage(Math.Max(0, Math.Min(PageCount - 1, value)))
                OnStateChanged()
            End Set
        End Property

        Public Function CanExecute(cmd As PrintingSystemCommand) As Boolean
            If PageCount = 0 Then Return False
            Select Case cmd
                Case PrintingSystemCommand.Print, PrintingSystemCommand.PrintDirect, PrintingSystemCommand.PageSetup,
                     PrintingSystemCommand.ExportFile, PrintingSystemCommand.ExportHtm, PrintingSystemCommand.ExportMht,
                     PrintingSystemCommand.ExportTxt, PrintingSystemCommand.ExportCsv, PrintingSystemCommand.ExportXls,
                     PrintingSystemCommand.ExportRtf, PrintingSystemCommand.ExportGraphic, PrintingSystemCommand.SendFile,
                     PrintingSystemCommand.SendMht, PrintingSystemCommand.SendTxt, PrintingSystemCommand.SendCsv,
                     PrintingSystemCommand.SendXls, PrintingSystemCommand.SendRtf, PrintingSystemCommand.SendGraphic
                    Return True
                Case PrintingSystemCommand.ZoomIn : Return z < 5
                Case PrintingSystemCommand.ZoomOut : Return z > 0.1F
                Case PrintingSystemCommand.ShowFirstPage, PrintingSystemCommand.ShowPrevPage : Return SelectedPageIndex > 0
                Case PrintingSystemCommand.ShowNextPage, PrintingSystemCommand.ShowLastPage : Return SelectedPageIndex < PageCount - 1
            End Select
            Return False
        End Function

        Private Shared ReadOnly Formats As String() = {"HTML document (*.htm)|*.htm", "Text document (*.txt)|*.txt", "CSV document (*.csv)|*.csv",
            "Rich Text document (*.rtf)|*.rtf", "PNG image (*.png)|*.png"}

        Public Sub ExecCommand(cmd As PrintingSystemCommand)
            If Not CanExecute(cmd) Then Return
            Dim name = cmd.ToString
            Select Case cmd
                Case PrintingSystemCommand.Print : ps.Print(True)
                Case PrintingSystemCommand.PrintDirect : ps.Print(False)
                Case PrintingSystemCommand.PageSetup : ps.PageSetup()
                Case PrintingSystemCommand.ZoomIn : Zoom = z * 1.25F
                Case PrintingSystemCommand.ZoomOut : Zoom = z / 1.25F
                Case PrintingSystemCommand.ShowFirstPage : SelectedPageIndex = 0
                Case PrintingSystemCommand.ShowPrevPage : SelectedPageIndex -= 1
                Case PrintingSystemCommand.ShowNextPage : SelectedPageIndex += 1
                Case PrintingSystemCommand.ShowLastPage : SelectedPageIndex = PageCount - 1
                Case Else
                    Dim idx = Array.IndexOf({"Htm", "Txt", "Csv", "Rtf", "Graphic"}, name.Substring(4))
                    If name.EndsWith("Mht") Then idx = 0
                    If name.EndsWith("Xls") Then idx = 2
                    If name.StartsWith("Export") Then
                        Using d As New SaveFileDialog With {.Filter = If(idx < 0, String.Join("|", Formats), Formats(idx)), .FileName = "Report"}
                            If d.ShowDialog(Me) = DialogResult.OK Then ps.ExportToFile(d.FileName)
                        End Using
                    Else
                        ' Send: export to a temporary file and open a new mail message that names it.
                        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), "Report" & Formats(Math.Max(0, idx)).Substring(Formats(Math.Max(0, idx)).LastIndexOf("."c)))
                        ps.ExportToFile(f)
                        Try
                            System.Diagnostics.Process.Start("mailto:?subject=Report&body=" & Uri.EscapeDataString("Attached file: " & f))
                        Catch ex As Exception
                            MessageBox.Show("The report was saved to " & f, "Send", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Try
                    End If
            End Select
        End Sub

        Friend Class PageView
            Inherits Panel
            Private ReadOnly owner As PrintControl
            Private dpi As Single = 96
            Private Const Gap As Integer = 12

            Public Sub New(o As PrintControl)
                owner = o : AutoScroll = True : DoubleBuffered = True : BackColor = Color.Gray
                SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            End Sub

            Private ReadOnly Property Pages As List(Of Page)
                Get
                    Return If(owner.ps Is Nothing, New List(Of Page), owner.ps.Pages)
                End Get
            End Property
            Private ReadOnly Property Zk As Single
                Get
                    Return owner.z * dpi / 100
                End Get
            End Property

            Protected Overrides Sub OnHandleCreated(e As EventArgs)
                MyBase.OnHandleCreated(e)
                Using g = CreateGraphics() : dpi = g.DpiX : End Using
                Relayout()
            End Sub

            ' Page i in unscrolled pixels.
            Private Function PageRect(i As Integer) As Rectangle
                Dim top = Gap, ps = Pages
                For j = 0 To i - 1 : top += CInt(ps(j).PageSize.Height * Zk) + Gap : Next
                Dim w = CInt(ps(i).PageSize.Width * Zk)
                Return New Rectangle(Math.Max(Gap, (ClientSize.Width - w) \ 2), top, w, CInt(ps(i).PageSize.Height * Zk))
            End Function

            Friend Sub Relayout()
                Dim ps = Pages
                If ps.Count = 0 Then AutoScrollMinSize = System.Drawing.Size.Empty : Invalidate() : Return
                Dim r = PageRect(ps.Count - 1)
                AutoScrollMinSize = New Size(CInt(ps.Max(Function(p) p.PageSize.Width) * Zk) + 2 * Gap, r.Bottom + Gap)
                Invalidate()
            End Sub

            Friend ReadOnly Property TopPage As Integer
                Get
                    Dim y = -AutoScrollPosition.Y + ClientSize.Height \ 3
                    For i = 0 To Pages.Count - 1
                        If PageRect(i).Bottom + Gap > y Then Return i
                    Next
                    Return Math.Max(0, Pages.Count - 1)
                End Get
            End Property
            Friend Sub ShowPage(i As Integer)
                AutoScrollPosition = New Point(-AutoScrollPosition.X, PageRect(i).Top - Gap)
                Invalidate()
            End Sub

            Protected Overrides Sub OnScroll(se As ScrollEventArgs)
                MyBase.OnScroll(se) : Invalidate() : owner.OnStateChanged()
            End Sub
            Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
                MyBase.OnMouseWheel(e) : Invalidate() : owner.OnStateChanged()
            End Sub
            Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
                Focus() : MyBase.OnMouseDown(e)
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                Dim g = e.Graphics, ps = Pages
                For i = 0 To ps.Count - 1
                    Dim r = PageRect(i)
                    r.Offset(AutoScrollPosition)
                    If Not r.IntersectsWith(e.ClipRectangle) Then Continue For
                    g.FillRectangle(Brushes.DimGray, r.X + 4, r.Y + 4, r.Width, r.Height)
                    Dim st = g.Save()
                    g.TranslateTransform(r.X, r.Y)
                    g.ScaleTransform(Zk, Zk)
                    g.SetClip(New RectangleF(0, 0, ps(i).PageSize.Width, ps(i).PageSize.Height), System.Drawing.Drawing2D.CombineMode.Intersect)
                    ps(i).Draw(g, i + 1, ps.Count)
                    g.Restore(st)
                Next
            End Sub
        End Class
    End Class
End Namespace
