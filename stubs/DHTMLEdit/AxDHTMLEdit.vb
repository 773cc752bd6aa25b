' Stand-in for AxDHTMLEDLib.AxDHTMLEdit, the WinForms wrapper of the DHTML Edit ActiveX control (the HTML mail
' composer). It is a plain editor on a RichTextBox: DocumentHTML is parsed into formatted text (bold, italic,
' underline, font colour/face/size, paragraph alignment, blockquote as leading tabs, list items as "• " lines) and
' rebuilt as simple HTML when read. Tables, images, links and rules are kept as objects: a text grid or marker in
' the view, their own HTML in the document. ExecCommand/QueryStatus work on the selection; the editor events fire
' from the keyboard and mouse.
Imports System.ComponentModel
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports DHTMLEDLib
Imports CMD = DHTMLEDLib.DHTMLEDITCMDID
Imports ST = DHTMLEDLib.DHTMLEDITCMDF

Namespace AxDHTMLEDLib

    Public Class _DHTMLEditEvents_ShowContextMenuEvent
        Public xPos As Integer
        Public yPos As Integer
        Public Sub New(ByVal xPos As Integer, ByVal yPos As Integer)
            Me.xPos = xPos
            Me.yPos = yPos
        End Sub
    End Class

    Public Delegate Sub _DHTMLEditEvents_ShowContextMenuEventHandler(ByVal sender As Object, ByVal e As _DHTMLEditEvents_ShowContextMenuEvent)

    Public Class AxDHTMLEdit
        Inherits Control
        Implements ISupportInitialize

        Public Event ShowContextMenu As _DHTMLEditEvents_ShowContextMenuEventHandler
        Public Shadows Event onclick As EventHandler
        Public Shadows Event onkeyup As EventHandler

        Friend Const Bullet As String = "• "
        Private ReadOnly box As New RichTextBox With {.BorderStyle = BorderStyle.None,
            .HideSelection = False, .AcceptsTab = True, .DetectUrls = False, .Font = New Font("Arial", 10)}
        Private ReadOnly grid As New Font(FontFamily.GenericMonospace, 10)
        Private ReadOnly _dom As New mshtml.HTMLDocument
        Private objs As New List(Of HtmlObj)
        Private head As String = ""
        ' Under Mono the RichTextBox drops character formatting when first shown: HTML loaded before is loaded again then.
        Private pending As HtmlReader, shown As Boolean

        Public Sub New()
            Controls.Add(box)
            _dom.Changed = AddressOf ApplyPage
            AddHandler box.KeyDown, AddressOf BoxKeyDown
            AddHandler box.KeyUp, Sub(s, e) RaiseEvent onkeyup(Me, EventArgs.Empty)
            AddHandler box.MouseUp, AddressOf BoxMouseUp
            AddHandler box.VisibleChanged, Sub(s, e)
                                               If Not box.Visible OrElse shown Then Return
                                               shown = True
                                               If pending IsNot Nothing Then ShowText(pending)
                                           End Sub
            ApplyPage()
        End Sub

#Region "Properties"
        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl
        Public Property ScrollbarAppearance As DHTMLEDITAPPEARANCE = DHTMLEDITAPPEARANCE.DEAPPEAR_3D
        Public Property UseDivOnCarriageReturn As Boolean

        Public Property Scrollbars As Boolean
            Get
                Return box.ScrollBars <> RichTextBoxScrollBars.None
            End Get
            Set(ByVal value As Boolean)
                box.ScrollBars = If(value, RichTextBoxScrollBars.Both, RichTextBoxScrollBars.None)
            End Set
        End Property

        Public ReadOnly Property DOM As mshtml.HTMLDocument
            Get
                Return _dom
            End Get
        End Property

        Public Property DocumentHTML As String
            Get
                Return BuildHtml()
            End Get
            Set(ByVal value As String)
                LoadHtml(value)
            End Set
        End Property

        ' The text shown; setting it replaces the document with plain text.
        Public Overrides Property Text As String
            Get
                Return If(box Is Nothing, MyBase.Text, box.Text)
            End Get
            Set(ByVal value As String)
                If box Is Nothing Then MyBase.Text = value : Return
                objs.Clear()
                pending = Nothing
                box.Text = value
                box.ClearUndo()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Page colour and body margins (from DOM) show as the editor's colour and padding.
        Private Sub ApplyPage()
            box.BackColor = ColorOf(_dom.BgSet, BackColor)
            Dim m = _dom.body.M
            Padding = New Padding(Px(m(0)), Px(m(1)), Px(m(2)), Px(m(3)))
        End Sub

        Private Shared Function Px(ByVal v As Object) As Integer
            Return If(v Is Nothing, 2, CInt(Math.Min(60, Math.Max(0, Val(CStr(v))))))
        End Function

        Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If box IsNot Nothing Then ApplyPage()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim p = Padding
            box.SetBounds(p.Left, p.Top, Math.Max(0, Width - p.Horizontal), Math.Max(0, Height - p.Vertical))
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            e.Graphics.Clear(box.BackColor)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            box.Focus()
        End Sub
#End Region

#Region "Events"
        Private Sub BoxMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Right Then
                RaiseEvent ShowContextMenu(Me, New _DHTMLEditEvents_ShowContextMenuEvent(e.X, e.Y))
            ElseIf e.Button = MouseButtons.Left Then
                RaiseEvent onclick(Me, EventArgs.Empty)
            End If
        End Sub

        Private Sub BoxKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If Not e.Control Then Return
            Select Case e.KeyCode
                Case Keys.B : ExecCommand(CMD.DECMD_BOLD)
                Case Keys.I : ExecCommand(CMD.DECMD_ITALIC)
                Case Keys.U : ExecCommand(CMD.DECMD_UNDERLINE)
                Case Else : Return
            End Select
            e.SuppressKeyPress = True
        End Sub
#End Region

#Region "Commands"
        Public Function ExecCommand(ByVal cmdID As DHTMLEDITCMDID, Optional ByVal cmdexecopt As OLECMDEXECOPT = OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT, Optional ByVal pInVar As Object = Nothing) As Object
            Select Case cmdID
                Case CMD.DECMD_BOLD : ToggleStyle(FontStyle.Bold)
                Case CMD.DECMD_ITALIC : ToggleStyle(FontStyle.Italic)
                Case CMD.DECMD_UNDERLINE : ToggleStyle(FontStyle.Underline)
                Case CMD.DECMD_JUSTIFYLEFT : box.SelectionAlignment = HorizontalAlignment.Left
                Case CMD.DECMD_JUSTIFYCENTER : box.SelectionAlignment = HorizontalAlignment.Center
                Case CMD.DECMD_JUSTIFYRIGHT : box.SelectionAlignment = HorizontalAlignment.Right
                Case CMD.DECMD_SETFORECOLOR : box.SelectionColor = ColorOf(pInVar, box.ForeColor)
                Case CMD.DECMD_GETFORECOLOR
                    Dim c = box.SelectionColor
                    Return If(c.IsEmpty, "", "#" & (c.ToArgb And &HFFFFFF).ToString("x6"))
                Case CMD.DECMD_GETFONTNAME : Return If(box.SelectionFont Is Nothing, "", box.SelectionFont.Name)
                Case CMD.DECMD_GETBLOCKFMT : Return "Normal"
                Case CMD.DECMD_INDENT : EachLine(Sub(i, t) Edit(i, 0, vbTab))
                Case CMD.DECMD_OUTDENT : EachLine(Sub(i, t) If t.Length > i AndAlso t(i) = vbTab Then Edit(i, 1, ""))
                Case CMD.DECMD_UNORDERLIST
                    Dim turnOn = QueryStatus(cmdID) <> ST.DECMDF_LATCHED
                    EachLine(Sub(i, t)
                                 Do While i < t.Length AndAlso t(i) = vbTab : i += 1 : Loop
                                 Dim has = String.CompareOrdinal(t, i, Bullet, 0, Bullet.Length) = 0
                                 If turnOn And Not has Then Edit(i, 0, Bullet)
                                 If has And Not turnOn Then Edit(i, Bullet.Length, "")
                             End Sub)
                Case CMD.DECMD_CUT : box.Cut()
                Case CMD.DECMD_COPY : box.Copy()
                Case CMD.DECMD_PASTE : box.Paste()
                Case CMD.DECMD_UNDO : box.Undo()
                Case CMD.DECMD_REDO : box.Redo()
                Case CMD.DECMD_SELECTALL : box.SelectAll()
                Case CMD.DECMD_DELETE
                    If box.SelectionLength = 0 AndAlso box.SelectionStart < box.TextLength Then box.SelectionLength = 1
                    box.SelectedText = ""
                Case CMD.DECMD_FONT
                    Using d As New FontDialog With {.ShowColor = True, .Font = If(box.SelectionFont, box.Font), .Color = box.SelectionColor}
                        If d.ShowDialog(Me) = DialogResult.OK Then
                            box.SelectionFont = d.Font
                            box.SelectionColor = d.Color
                        End If
                    End Using
                Case CMD.DECMD_INSERTTABLE : InsertTable(DirectCast(pInVar, DEInsertTableParamClass))
                Case CMD.DECMD_IMAGE : InsertImage(CStr(pInVar))
                Case CMD.DECMD_HYPERLINK : InsertLink(CStr(pInVar))
            End Select
            ' Positioning, table-cell and lock commands have nothing to act on in this editor.
            Return Nothing
        End Function

        Public Function QueryStatus(ByVal cmdID As DHTMLEDITCMDID) As DHTMLEDITCMDF
            Select Case cmdID
                Case CMD.DECMD_BOLD, CMD.DECMD_ITALIC, CMD.DECMD_UNDERLINE
                    Dim f = box.SelectionFont
                    If f Is Nothing Then Return ST.DECMDF_NINCHED
                    Dim s = If(cmdID = CMD.DECMD_BOLD, FontStyle.Bold, If(cmdID = CMD.DECMD_ITALIC, FontStyle.Italic, FontStyle.Underline))
                    Return If((f.Style And s) <> 0, ST.DECMDF_LATCHED, ST.DECMDF_ENABLED)
                Case CMD.DECMD_JUSTIFYLEFT, CMD.DECMD_JUSTIFYCENTER, CMD.DECMD_JUSTIFYRIGHT
                    Dim a = If(cmdID = CMD.DECMD_JUSTIFYLEFT, HorizontalAlignment.Left, If(cmdID = CMD.DECMD_JUSTIFYCENTER, HorizontalAlignment.Center, HorizontalAlignment.Right))
                    Return If(box.SelectionAlignment = a, ST.DECMDF_LATCHED, ST.DECMDF_ENABLED)
                Case CMD.DECMD_CUT, CMD.DECMD_COPY : Return Able(box.SelectionLength > 0)
                Case CMD.DECMD_DELETE : Return Able(box.SelectionLength > 0 OrElse box.SelectionStart < box.TextLength)
                Case CMD.DECMD_PASTE : Return Able(box.CanPaste(DataFormats.GetFormat(DataFormats.Text)))
                Case CMD.DECMD_UNDO : Return Able(box.CanUndo)
                Case CMD.DECMD_REDO : Return Able(box.CanRedo)
                Case CMD.DECMD_SELECTALL : Return Able(box.TextLength > 0)
                Case CMD.DECMD_OUTDENT : Return Able(CurrentLine.StartsWith(vbTab))
                Case CMD.DECMD_UNORDERLIST : Return If(CurrentLine.TrimStart(ChrW(9)).StartsWith(Bullet), ST.DECMDF_LATCHED, ST.DECMDF_ENABLED)
                Case CMD.DECMD_INSERTCOL, CMD.DECMD_INSERTROW, CMD.DECMD_MERGECELLS, CMD.DECMD_SPLITCELL, CMD.DECMD_LOCK_ELEMENT,
                     CMD.DECMD_MAKE_ABSOLUTE, CMD.DECMD_SEND_BACKWARD, CMD.DECMD_BRING_FORWARD, CMD.DECMD_SEND_BELOW_TEXT,
                     CMD.DECMD_BRING_ABOVE_TEXT, CMD.DECMD_SEND_TO_BACK, CMD.DECMD_BRING_TO_FRONT, CMD.DECMD_PROPERTIES
                    Return ST.DECMDF_DISABLED
            End Select
            Return ST.DECMDF_ENABLED
        End Function

        Private Shared Function Able(ByVal b As Boolean) As DHTMLEDITCMDF
            Return If(b, ST.DECMDF_ENABLED, ST.DECMDF_DISABLED)
        End Function

        Private ReadOnly Property CurrentLine As String
            Get
                Dim t = box.Text, p = LineStart(t, box.SelectionStart), e = t.IndexOf(vbLf, p)
                Return If(e < 0, t.Substring(p), t.Substring(p, e - p))
            End Get
        End Property

        Private Shared Function LineStart(ByVal t As String, ByVal p As Integer) As Integer
            Do While p > 0 AndAlso t(p - 1) <> vbLf : p -= 1 : Loop
            Return p
        End Function

        ' Bold/italic/underline on or off over the selection, run by run, keeping each run's own font.
        Private Sub ToggleStyle(ByVal s As FontStyle)
            Dim f = box.SelectionFont
            Dim turnOn = f Is Nothing OrElse (f.Style And s) = 0
            Dim st = box.SelectionStart, n = box.SelectionLength
            If n = 0 Then
                box.SelectionFont = New Font(f, f.Style Xor s)
                Return
            End If
            Dim runs As New List(Of Tuple(Of Integer, Font))
            For i = st To st + n - 1
                box.Select(i, 1)
                If runs.Count = 0 OrElse Not runs.Last.Item2.Equals(box.SelectionFont) Then runs.Add(Tuple.Create(i, box.SelectionFont))
            Next
            For k = 0 To runs.Count - 1
                Dim e = If(k + 1 < runs.Count, runs(k + 1).Item1, st + n)
                Dim rf = runs(k).Item2
                box.Select(runs(k).Item1, e - runs(k).Item1)
                box.SelectionFont = New Font(rf, If(turnOn, rf.Style Or s, rf.Style And Not s))
            Next
            box.Select(st, n)
        End Sub

        ' Calls edit(lineStart, text) for each paragraph the selection touches, last first so earlier offsets hold.
        Private Sub EachLine(ByVal edit As Action(Of Integer, String))
            Dim t = box.Text, s = box.SelectionStart, e = s + box.SelectionLength
            Dim starts As New List(Of Integer) From {LineStart(t, s)}
            For i = s To e - 2
                If t(i) = vbLf Then starts.Add(i + 1)
            Next
            For k = starts.Count - 1 To 0 Step -1
                edit(starts(k), t)
            Next
            Dim d = box.TextLength - t.Length
            box.Select(starts(0), Math.Max(0, e + d - starts(0)))
        End Sub

        Private Sub Edit(ByVal at As Integer, ByVal len As Integer, ByVal s As String)
            box.Select(at, len)
            box.SelectedText = s
        End Sub

        Private Sub InsertTable(ByVal p As DEInsertTableParamClass)
            Dim rows = Math.Max(1, CInt(p.NumRows)), cols = Math.Max(1, CInt(p.NumCols))
            Dim h As New StringBuilder("<TABLE " & p.TableAttrs & ">")
            If p.Caption <> "" Then h.Append("<CAPTION>" & WebUtility.HtmlEncode(p.Caption) & "</CAPTION>")
            Dim cells As New List(Of String())
            For r = 1 To rows
                h.Append("<TR>")
                For c = 1 To cols
                    h.Append("<TD " & p.CellAttrs & ">&nbsp;</TD>")
                Next
                h.Append("</TR>")
                cells.Add(New String(cols - 1) {})
            Next
            h.Append("</TABLE>")
            Dim o As New HtmlObj With {.Html = h.ToString, .Lines = HtmlObj.Grid(p.Caption, cells)}
            objs.Add(o)
            Dim at = box.SelectionStart, pre = If(at > 0 AndAlso box.Text(at - 1) <> vbLf, vbLf, "")
            Dim txt = pre & String.Join(vbLf, o.Lines) & vbLf
            Edit(at, box.SelectionLength, txt)
            box.Select(at + pre.Length, txt.Length - pre.Length - 1)
            box.SelectionFont = grid
            box.Select(at + txt.Length, 0)
        End Sub

        ' The image file comes from the argument or a file dialog; it shows as "[image: name]".
        Private Sub InsertImage(ByVal path As String)
            If path = "" Then
                Using d As New OpenFileDialog With {.Title = "Picture", .Filter = "Images|*.gif;*.jpg;*.jpeg;*.png;*.bmp|All files|*.*"}
                    If d.ShowDialog(Me) <> DialogResult.OK Then Return
                    path = d.FileName
                End Using
            End If
            Dim src = If(IO.File.Exists(path), New Uri(IO.Path.GetFullPath(path)).AbsoluteUri, path)
            Dim o As New HtmlObj With {.Html = "<IMG src=""" & src & """>", .Display = "[image: " & IO.Path.GetFileName(path) & "]"}
            objs.Add(o)
            box.SelectedText = o.Display
        End Sub

        ' The address comes from the argument or a prompt; the selected text (or the address) becomes the link.
        Private Sub InsertLink(ByVal url As String)
            If url = "" Then url = InputBox("Address:", "Hyperlink", "http://")
            If url = "" Then Return
            Dim txt = If(box.SelectionLength > 0, box.SelectedText, url), at = box.SelectionStart
            objs.Add(New HtmlObj With {.Html = "<A href=""" & WebUtility.HtmlEncode(url) & """>" & WebUtility.HtmlEncode(txt) & "</A>", .Display = txt})
            box.SelectedText = txt
            box.Select(at, txt.Length)
            box.SelectionColor = Color.Blue
            box.SelectionFont = New Font(If(box.SelectionFont, box.Font), FontStyle.Underline)
            box.Select(at + txt.Length, 0)
        End Sub
#End Region

#Region "HTML in and out"
        Friend Shared Function ColorOf(ByVal v As Object, ByVal dflt As Color) As Color
            Try
                Dim c = ColorTranslator.FromHtml(CStr(v).Trim)
                Return If(c.IsEmpty, dflt, c)
            Catch ex As Exception
                Return dflt
            End Try
        End Function

        Private Sub LoadHtml(ByVal html As String)
            Dim p As New HtmlReader(If(html, ""), box.Font.Size)
            objs = p.Objs
            head = p.Head
            _dom.Reset(p.Bg, p.Margins)
            pending = If(shown, Nothing, p)
            ShowText(p)
        End Sub

        Private Sub ShowText(ByVal p As HtmlReader)
            box.Text = p.Text
            For Each r In p.Runs
                If r.Item2 > 0 Then
                    box.Select(r.Item1, r.Item2)
                    If r.Item3.Face IsNot Nothing OrElse r.Item3.Size > 0 OrElse r.Item3.Style <> FontStyle.Regular Then
                        box.SelectionFont = New Font(If(r.Item3.Face, box.Font.Name), If(r.Item3.Size > 0, r.Item3.Size, box.Font.Size), r.Item3.Style)
                    End If
                    If Not r.Item3.Color.IsEmpty Then box.SelectionColor = r.Item3.Color
                End If
            Next
            For Each g In p.Grids
                box.Select(g.Item1, g.Item2)
                box.SelectionFont = grid
            Next
            Dim t = box.Text, n = 0, st = 0
            Do
                Dim a As HorizontalAlignment
                If p.Aligns.TryGetValue(n, a) Then
                    box.Select(st, 0)
                    box.SelectionAlignment = a
                End If
                st = t.IndexOf(vbLf, st) + 1
                n += 1
            Loop While st > 0
            box.Select(0, 0)
            box.ClearUndo()
        End Sub

        Private Function BuildHtml() As String
            Dim t = box.Text, s0 = box.SelectionStart, n0 = box.SelectionLength
            Dim fm(t.Length - 1) As Fmt, lastF As Font = Nothing, lastC As Color
            For i = 0 To t.Length - 1
                If t(i) = vbLf AndAlso i > 0 Then fm(i) = fm(i - 1) : Continue For
                box.Select(i, 1)
                Dim f = If(box.SelectionFont, box.Font), c = box.SelectionColor
                If i > 0 AndAlso f Is lastF AndAlso c = lastC Then fm(i) = fm(i - 1) : Continue For
                fm(i) = New Fmt With {.Style = f.Style And (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline),
                    .Face = If(f.Name = box.Font.Name, Nothing, f.Name), .Size = If(Math.Abs(f.Size - box.Font.Size) < 0.2, 0, f.Size),
                    .Color = If(c.IsEmpty OrElse c.ToArgb = box.ForeColor.ToArgb, Color.Empty, c)}
                lastF = f : lastC = c
            Next
            Dim paras = t.Split(ChrW(10)), starts(paras.Length - 1) As Integer, keys(paras.Length - 1) As String
            For i = 0 To paras.Length - 1
                If i > 0 Then starts(i) = starts(i - 1) + paras(i - 1).Length + 1
                box.Select(starts(i), 0)
                keys(i) = HtmlWriter.Depth(paras(i)) & "|" & HtmlWriter.IsBullet(paras(i)) & "|" & box.SelectionAlignment.ToString
            Next
            box.Select(s0, n0)
            Dim w As New HtmlWriter With {.Fm = fm, .Objs = objs, .Div = UseDivOnCarriageReturn}
            Dim body = If(t = "", "", w.Body(paras, starts, keys))
            Dim attrs = ""
            If _dom.BgSet IsNot Nothing Then attrs &= " bgcolor=""" & CStr(_dom.BgSet) & """"
            Dim names = {"leftmargin", "topmargin", "rightmargin", "bottommargin"}
            For i = 0 To 3
                If _dom.body.M(i) IsNot Nothing Then attrs &= " " & names(i) & "=""" & CStr(_dom.body.M(i)) & """"
            Next
            Return "<HTML><HEAD>" & head & "</HEAD>" & vbCrLf & "<BODY" & attrs & ">" & vbCrLf & body & "</BODY></HTML>"
        End Function
#End Region

    End Class

    ' Character formatting of a run.
    Friend Class Fmt
        Public Style As FontStyle
        Public Color As Color
        Public Face As String
        Public Size As Single

        Public Function Same(ByVal o As Fmt) As Boolean
            Return Style = o.Style AndAlso Color.IsEmpty = o.Color.IsEmpty AndAlso Color.ToArgb = o.Color.ToArgb AndAlso Face = o.Face AndAlso Size = o.Size
        End Function

        Public Function Copy() As Fmt
            Return DirectCast(MemberwiseClone(), Fmt)
        End Function
    End Class

    ' A piece of HTML the editor cannot show as text: a table or rule (Lines: paragraphs of the view) or an image
    ' or link (Display: text inside a paragraph). Unchanged, that text is written back as Html.
    Friend Class HtmlObj
        Public Html As String
        Public Lines As String()
        Public Display As String
        Public Used As Boolean

        Public Shared Function Grid(ByVal caption As String, ByVal cells As List(Of String())) As String()
            Dim cols = cells.Max(Function(r) r.Length), w(cols - 1) As Integer
            For Each r In cells
                For c = 0 To r.Length - 1
                    w(c) = Math.Max(w(c), Math.Max(3, If(r(c), "").Length))
                Next
            Next
            Dim sep = "+" & String.Join("+", w.Select(Function(x) New String("-"c, x + 2))) & "+"
            Dim lines As New List(Of String)
            If caption <> "" Then lines.Add(caption)
            lines.Add(sep)
            For Each r In cells
                lines.Add("|" & String.Join("|", Enumerable.Range(0, cols).Select(Function(c) " " & If(c < r.Length, If(r(c), ""), "").PadRight(w(c)) & " ")) & "|")
                lines.Add(sep)
            Next
            Return lines.ToArray
        End Function
    End Class

    ' Parses HTML into the editor's text, formatting runs, paragraph alignments and objects.
    Friend Class HtmlReader
        Public Head As String = "", Bg As Object, Margins As Object() = New Object(3) {}
        Public Objs As New List(Of HtmlObj)
        Public Runs As New List(Of Tuple(Of Integer, Integer, Fmt))
        Public Grids As New List(Of Tuple(Of Integer, Integer))
        Public Aligns As New Dictionary(Of Integer, HorizontalAlignment)
        Private ReadOnly sb As New StringBuilder
        Private ReadOnly fmts As New List(Of Tuple(Of String, Fmt)) From {Tuple.Create("", New Fmt)}
        Private ReadOnly alStack As New List(Of Tuple(Of String, HorizontalAlignment))
        Private ReadOnly lists As New List(Of Integer)
        Private depth, paraNo As Integer
        Private prefix As String = ""
        Private ReadOnly baseSize As Single
        Private Shared ReadOnly Sizes As Single() = {8, 10, 12, 14, 18, 24, 36}
        Private Const Blocks = "|p|div|h1|h2|h3|h4|h5|h6|center|blockquote|li|ul|ol|tr|dd|dt|dl|pre|address|body|html|form|"

        Public Sub New(ByVal html As String, ByVal baseSize As Single)
            Me.baseSize = baseSize
            Const RO = RegexOptions.Singleline Or RegexOptions.IgnoreCase
            Dim m = Regex.Match(html, "<head\b[^>]*>(.*?)</head\s*>", RO)
            If m.Success Then Head = m.Groups(1).Value.Trim : html = html.Remove(m.Index, m.Length)
            html = Regex.Replace(html, "<(script|style|title)\b.*?</\1\s*>|<!--.*?-->|<![^>]*>|<\?[^>]*>", "", RO)
            Dim b = Regex.Match(html, "<body\b([^>]*)>", RO)
            If b.Success Then
                Dim a = Attrs(b.Groups(1).Value), names = {"leftmargin", "topmargin", "rightmargin", "bottommargin"}
                If a.ContainsKey("bgcolor") Then Bg = a("bgcolor")
                For i = 0 To 3
                    If a.ContainsKey(names(i)) Then Margins(i) = a(names(i))
                Next
            End If
            Dim toks = Regex.Matches(html, "<(/?)([a-zA-Z][a-zA-Z0-9]*)([^>]*)>|[^<]+|<", RO)
            Dim k = 0
            Do While k < toks.Count
                Dim tk = toks(k)
                k += 1
                If Not tk.Groups(2).Success Then AddText(WebUtility.HtmlDecode(Regex.Replace(tk.Value, "\s+", " "))) : Continue Do
                Dim name = tk.Groups(2).Value.ToLowerInvariant, closing = tk.Groups(1).Value = "/", a = Attrs(tk.Groups(3).Value)
                If Not closing AndAlso (name = "table" OrElse name = "a") Then
                    ' the whole element, up to its matching end tag
                    Dim lvl = 1, e = k
                    Do While e < toks.Count AndAlso lvl > 0
                        If String.Equals(toks(e).Groups(2).Value, name, StringComparison.OrdinalIgnoreCase) Then lvl += If(toks(e).Groups(1).Value = "", 1, -1)
                        e += 1
                    Loop
                    Dim last = toks(e - 1), raw = html.Substring(tk.Index, last.Index + last.Length - tk.Index)
                    k = e
                    If name = "a" Then
                        Dim txt = Plain(raw).Trim
                        If txt = "" Then Continue Do
                        If Not a.ContainsKey("href") Then AddText(txt) : Continue Do
                        Objs.Add(New HtmlObj With {.Html = raw, .Display = txt})
                        Dim f = Cur.Copy
                        f.Color = Color.Blue : f.Style = f.Style Or FontStyle.Underline
                        fmts.Add(Tuple.Create("a", f))
                        AddText(txt)
                        fmts.RemoveAt(fmts.Count - 1)
                    Else
                        Dim cells As New List(Of String())
                        For Each r As Match In Regex.Matches(raw, "<tr\b.*?(?=<tr\b|</table)", RO)
                            cells.Add(Regex.Matches(r.Value, "<t[dh]\b[^>]*>(.*?)(?=<t[dh]\b|</tr|$)", RO).Cast(Of Match).Select(Function(c) Plain(c.Groups(1).Value).Trim).ToArray)
                        Next
                        cells.RemoveAll(Function(r) r.Length = 0)
                        If cells.Count = 0 Then cells.Add({""})
                        Dim cap = Regex.Match(raw, "<caption\b[^>]*>(.*?)</caption", RO)
                        Block(New HtmlObj With {.Html = raw, .Lines = HtmlObj.Grid(If(cap.Success, Plain(cap.Groups(1).Value).Trim, ""), cells)})
                    End If
                    Continue Do
                End If
                Select Case name
                    Case "br"
                        StartPara()
                        Put(vbLf)
                    Case "hr"
                        Block(New HtmlObj With {.Html = tk.Value, .Lines = {New String("-"c, 40)}})
                    Case "img"
                        Dim src = If(a.ContainsKey("src"), a("src"), "")
                        Dim o As New HtmlObj With {.Html = tk.Value, .Display = "[image: " & If(a.ContainsKey("alt") AndAlso a("alt") <> "", a("alt"), IO.Path.GetFileName(Uri.UnescapeDataString(src).Replace("\"c, "/"c))) & "]"}
                        Objs.Add(o)
                        AddText(o.Display)
                    Case "b", "strong", "i", "em", "u", "font", "span", "h1", "h2", "h3", "h4", "h5", "h6"
                        If closing Then
                            Dim j = fmts.FindLastIndex(Function(x) x.Item1 = name)
                            If j > 0 Then fmts.RemoveRange(j, fmts.Count - j)
                        Else
                            fmts.Add(Tuple.Create(name, Derive(name, a)))
                        End If
                End Select
                If Blocks.Contains("|" & name & "|") Then
                    If sb.Length > 0 AndAlso sb(sb.Length - 1) <> vbLf Then Put(vbLf)
                    If closing Then
                        Dim j = alStack.FindLastIndex(Function(x) x.Item1 = name)
                        If j >= 0 Then alStack.RemoveRange(j, alStack.Count - j)
                        If name = "blockquote" Then depth = Math.Max(0, depth - 1)
                        If (name = "ul" OrElse name = "ol") AndAlso lists.Count > 0 Then lists.RemoveAt(lists.Count - 1)
                    Else
                        If name = "p" AndAlso alStack.Count > 0 AndAlso alStack.Last.Item1 = "p" Then alStack.RemoveAt(alStack.Count - 1)
                        Dim al = If(name = "center", "center", If(a.ContainsKey("align"), a("align"), StyleOf(a, "text-align"))).ToLowerInvariant
                        If al <> "" Then alStack.Add(Tuple.Create(name, If(al = "center", HorizontalAlignment.Center, If(al = "right", HorizontalAlignment.Right, HorizontalAlignment.Left))))
                        If name = "blockquote" Then depth += 1
                        If name = "ul" Then lists.Add(0)
                        If name = "ol" Then lists.Add(1)
                        If name = "li" Then
                            If lists.Count = 0 OrElse lists.Last = 0 Then
                                prefix = AxDHTMLEdit.Bullet
                            Else
                                prefix = lists.Last & ". "
                                lists(lists.Count - 1) += 1
                            End If
                        End If
                    End If
                End If
            Loop
        End Sub

        Public ReadOnly Property Text As String
            Get
                Return sb.ToString.TrimEnd(ChrW(10))
            End Get
        End Property

        Private ReadOnly Property Cur As Fmt
            Get
                Return fmts.Last.Item2
            End Get
        End Property

        Private Sub Put(ByVal s As String)
            Dim st = sb.Length
            sb.Append(s)
            If Runs.Count = 0 OrElse Not Runs.Last.Item3.Same(Cur) Then
                Runs.Add(Tuple.Create(st, s.Length, Cur))
            Else
                Dim r = Runs.Last
                Runs(Runs.Count - 1) = Tuple.Create(r.Item1, st + s.Length - r.Item1, r.Item3)
            End If
            paraNo += s.Count(Function(c) c = vbLf)
        End Sub

        Private Sub StartPara()
            If sb.Length > 0 AndAlso sb(sb.Length - 1) <> vbLf Then Return
            If alStack.Count > 0 Then Aligns(paraNo) = alStack.Last.Item2
        End Sub

        ' Text in a paragraph: leading spaces dropped, doubled spaces folded, blockquote tabs and list prefix put first.
        Private Sub AddText(ByVal s As String)
            If sb.Length = 0 OrElse sb(sb.Length - 1) = vbLf Then
                s = s.TrimStart(" "c)
                If s = "" Then Return
                StartPara()
                s = New String(ChrW(9), depth) & prefix & s
                prefix = ""
            ElseIf s.StartsWith(" ") AndAlso sb(sb.Length - 1) = " "c Then
                s = s.Substring(1)
            End If
            If s <> "" Then Put(s.Replace(ChrW(160), " "c))
        End Sub

        Private Sub Block(ByVal o As HtmlObj)
            If sb.Length > 0 AndAlso sb(sb.Length - 1) <> vbLf Then Put(vbLf)
            Objs.Add(o)
            Dim t = String.Join(vbLf, o.Lines)
            Grids.Add(Tuple.Create(sb.Length, t.Length))
            Put(t & vbLf)
        End Sub

        Private Function Derive(ByVal name As String, ByVal a As Dictionary(Of String, String)) As Fmt
            Dim f = Cur.Copy
            Select Case name
                Case "b", "strong" : f.Style = f.Style Or FontStyle.Bold
                Case "i", "em" : f.Style = f.Style Or FontStyle.Italic
                Case "u" : f.Style = f.Style Or FontStyle.Underline
                Case "h1", "h2", "h3", "h4", "h5", "h6"
                    f.Style = f.Style Or FontStyle.Bold
                    f.Size = Sizes(6 - CInt(name.Substring(1)))
            End Select
            If a.ContainsKey("color") Then f.Color = AxDHTMLEdit.ColorOf(a("color"), f.Color)
            If a.ContainsKey("face") Then f.Face = Family(a("face"))
            If name = "font" AndAlso a.ContainsKey("size") AndAlso IsNumeric(a("size")) Then f.Size = Sizes(Math.Max(1, Math.Min(7, CInt(Val(a("size"))))) - 1)
            Dim v = StyleOf(a, "color")
            If v <> "" Then f.Color = AxDHTMLEdit.ColorOf(v, f.Color)
            v = StyleOf(a, "font-weight").ToLowerInvariant
            If v = "bold" OrElse Val(v) >= 600 Then f.Style = f.Style Or FontStyle.Bold
            If StyleOf(a, "font-style").ToLowerInvariant = "italic" Then f.Style = f.Style Or FontStyle.Italic
            If StyleOf(a, "text-decoration").ToLowerInvariant.Contains("underline") Then f.Style = f.Style Or FontStyle.Underline
            v = StyleOf(a, "font-family")
            If v <> "" Then f.Face = Family(v)
            v = StyleOf(a, "font-size").ToLowerInvariant
            If v.EndsWith("pt") Then f.Size = CSng(Val(v))
            If v.EndsWith("px") Then f.Size = CSng(Val(v) * 0.75)
            If f.Size > 0 AndAlso Math.Abs(f.Size - baseSize) < 0.2 Then f.Size = 0
            Return f
        End Function

        Private Shared Function Family(ByVal v As String) As String
            Return v.Split(","c)(0).Trim.Trim("'"c, """"c)
        End Function

        Friend Shared Function Attrs(ByVal s As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)
            For Each m As Match In Regex.Matches(s, "([\w-]+)\s*=\s*(""[^""]*""|'[^']*'|[^\s>]+)")
                Dim v = m.Groups(2).Value
                If v.StartsWith("""") OrElse v.StartsWith("'") Then v = v.Substring(1, v.Length - 2)
                d(m.Groups(1).Value.ToLowerInvariant) = WebUtility.HtmlDecode(v)
            Next
            Return d
        End Function

        Private Shared Function StyleOf(ByVal a As Dictionary(Of String, String), ByVal prop As String) As String
            If Not a.ContainsKey("style") Then Return ""
            Dim m = Regex.Match(a("style"), "(?:^|;)\s*" & prop & "\s*:\s*([^;]+)", RegexOptions.IgnoreCase)
            Return If(m.Success, m.Groups(1).Value.Trim, "")
        End Function

        Private Shared Function Plain(ByVal html As String) As String
            Return WebUtility.HtmlDecode(Regex.Replace(Regex.Replace(html, "<[^>]*>", " "), "\s+", " ")).Replace(ChrW(160), " "c)
        End Function
    End Class

    ' Writes the editor's paragraphs as HTML: runs of same-keyed paragraphs (blockquote depth, list item,
    ' alignment) become one <P>/<DIV> with <BR> between lines, or one <UL>.
    Friend Class HtmlWriter
        Public Fm As Fmt(), Objs As List(Of HtmlObj), Div As Boolean

        Public Shared Function Depth(ByVal line As String) As Integer
            Return line.Length - line.TrimStart(ChrW(9)).Length
        End Function

        Public Shared Function IsBullet(ByVal line As String) As Boolean
            Return line.TrimStart(ChrW(9)).StartsWith(AxDHTMLEdit.Bullet)
        End Function

        Public Function Body(ByVal paras As String(), ByVal starts As Integer(), ByVal keys As String()) As String
            For Each o In Objs
                o.Used = False
            Next
            Dim sb As New StringBuilder, i = 0
            Do While i < paras.Length
                Dim blk = BlockAt(paras, i)
                If blk IsNot Nothing Then
                    blk.Used = True
                    sb.Append(blk.Html & vbCrLf)
                    i += blk.Lines.Length
                    Continue Do
                End If
                Dim j = i + 1
                Do While j < paras.Length AndAlso keys(j) = keys(i) AndAlso BlockAt(paras, j) Is Nothing
                    j += 1
                Loop
                Dim dep = Depth(paras(i)), bul = IsBullet(paras(i)), al = keys(i).Split("|"c)(2)
                Dim items As New List(Of String)
                For k = i To j - 1
                    Dim skip = dep + If(bul, AxDHTMLEdit.Bullet.Length, 0)
                    items.Add(Inline(paras(k).Substring(skip), starts(k) + skip))
                Next
                If items.Last = "" AndAlso j < paras.Length Then items(items.Count - 1) = "&nbsp;"
                sb.Append(String.Concat(Enumerable.Repeat("<BLOCKQUOTE>", dep)))
                If bul Then
                    sb.Append("<UL>" & String.Concat(items.Select(Function(x) "<LI>" & x & "</LI>")) & "</UL>")
                Else
                    Dim tag = If(Div, "DIV", "P")
                    sb.Append("<" & tag & If(al = "Left", "", " align=" & al.ToLowerInvariant) & ">" & String.Join("<BR>", items) & "</" & tag & ">")
                End If
                sb.Append(String.Concat(Enumerable.Repeat("</BLOCKQUOTE>", dep)) & vbCrLf)
                i = j
            Loop
            Return sb.ToString
        End Function

        Private Function BlockAt(ByVal paras As String(), ByVal i As Integer) As HtmlObj
            Return Objs.FirstOrDefault(Function(o) o.Lines IsNot Nothing AndAlso Not o.Used AndAlso i + o.Lines.Length <= paras.Length AndAlso
                                           Enumerable.Range(0, o.Lines.Length).All(Function(k) paras(i + k) = o.Lines(k)))
        End Function

        ' One paragraph's text (starting at offset st of the document) with its formatting and inline objects.
        Private Function Inline(ByVal s As String, ByVal st As Integer) As String
            Dim marks As New Dictionary(Of Integer, HtmlObj)
            For Each o In Objs.Where(Function(x) x.Display IsNot Nothing AndAlso Not x.Used)
                Dim p = s.IndexOf(o.Display, StringComparison.Ordinal)
                Do While p >= 0 AndAlso marks.Any(Function(m) p < m.Key + m.Value.Display.Length AndAlso m.Key < p + o.Display.Length)
                    p = s.IndexOf(o.Display, p + 1, StringComparison.Ordinal)
                Loop
                If p >= 0 Then marks(p) = o : o.Used = True
            Next
            Dim sb As New StringBuilder, k = 0
            Do While k < s.Length
                If marks.ContainsKey(k) Then
                    sb.Append(marks(k).Html)
                    k += marks(k).Display.Length
                    Continue Do
                End If
                Dim f = Fm(st + k), e = k + 1
                Do While e < s.Length AndAlso Fm(st + e).Same(f) AndAlso Not marks.ContainsKey(e)
                    e += 1
                Loop
                Dim txt = WebUtility.HtmlEncode(s.Substring(k, e - k)).Replace("  ", " &nbsp;").Replace(vbTab, "&nbsp;&nbsp;&nbsp;&nbsp;")
                If k = 0 AndAlso txt.StartsWith(" ") Then txt = "&nbsp;" & txt.Substring(1)
                Dim open = "", close = ""
                If f.Face IsNot Nothing OrElse f.Size > 0 OrElse Not f.Color.IsEmpty Then
                    open = "<FONT" & If(f.Face Is Nothing, "", " face=""" & f.Face & """") &
                        If(f.Color.IsEmpty, "", " color=""#" & (f.Color.ToArgb And &HFFFFFF).ToString("x6") & """") &
                        If(f.Size > 0, " style=""font-size:" & f.Size.ToString(Globalization.CultureInfo.InvariantCulture) & "pt""", "") & ">"
                    close = "</FONT>"
                End If
                For Each t In {Tuple.Create(FontStyle.Bold, "B"), Tuple.Create(FontStyle.Italic, "I"), Tuple.Create(FontStyle.Underline, "U")}
                    If (f.Style And t.Item1) <> 0 Then open &= "<" & t.Item2 & ">" : close = "</" & t.Item2 & ">" & close
                Next
                sb.Append(open & txt & close)
                k = e
            Loop
            Return sb.ToString
        End Function
    End Class

End Namespace
