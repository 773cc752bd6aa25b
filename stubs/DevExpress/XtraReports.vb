' Stand-in for DevExpress.XtraReports.UI (banded reports): a small banded engine that fills pages from
' the report's DataSource rows, evaluates "Text" bindings, raises BeforePrint/Draw/AfterPrint as each band
' is filled and hands the pages to the report's PrintingSystem for preview, print and export.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI
    Public Enum SummaryFunc
        Count
        Sum
        Custom
    End Enum
    Public Enum SummaryRunning
        None
        Group
        Page
        Report
    End Enum
    Public Enum XRDockStyle
        None
        Bottom
        BottomDock
    End Enum

    Public Delegate Sub DrawEventHandler(sender As Object, e As DrawEventArgs)
    Public Class DrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property Bounds As RectangleF
        Friend Sub New(r As RectangleF)
            Bounds = r
        End Sub
    End Class

    ' Which appearance values a control takes from its parent when it has none of its own.
    Public Class StyleUsing
        Public Property UseBackColor As Boolean = True
        Public Property UseBorderColor As Boolean = True
        Public Property UseBorders As Boolean = True
        Public Property UseBorderWidth As Boolean = True
        Public Property UseFont As Boolean = True
        Public Property UseForeColor As Boolean = True
    End Class

    Public Class XRControlStyle
        Inherits Component
        Friend bs As BorderSide?, al As TextAlignment?
        Public Property Name As String = ""
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property Font As Font
        Public Property Borders As BorderSide
            Get
                Return bs.GetValueOrDefault
            End Get
            Set(value As BorderSide)
                bs = value
            End Set
        End Property
        Public Property TextAlignment As TextAlignment
            Get
                Return al.GetValueOrDefault(TextAlignment.TopLeft)
            End Get
            Set(value As TextAlignment)
                al = value
            End Set
        End Property
    End Class

    Public Class XRControlStyleSheet
        Inherits Collection(Of XRControlStyle)
        Public Sub AddRange(items As XRControlStyle())
            For Each s In items : Add(s) : Next
        End Sub
        Friend Function Find(name As String) As XRControlStyle
            Return Me.FirstOrDefault(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public Class XRBinding
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property DataSource As Object
        Public ReadOnly Property DataMember As String
        Public ReadOnly Property FormatString As String
        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formatString As String)
            Me.PropertyName = propertyName : Me.DataSource = dataSource
            Me.DataMember = If(dataMember, "") : Me.FormatString = If(formatString, "")
        End Sub
    End Class

    ' A property is bound once: a new binding for it replaces the old one.
    Public Class XRBindingCollection
        Inherits Collection(Of XRBinding)
        Public Overloads Sub Add(propertyName As String, dataSource As Object, dataMember As String, Optional formatString As String = "")
            Add(New XRBinding(propertyName, dataSource, dataMember, formatString))
        End Sub
        Public Sub AddRange(items As XRBinding())
            For Each b In items : Add(b) : Next
        End Sub
        Default Public Overloads ReadOnly Property Item(propertyName As String) As XRBinding
            Get
                Return Me.FirstOrDefault(Function(b) String.Equals(b.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
        Protected Overrides Sub InsertItem(index As Integer, item As XRBinding)
            For j = Count - 1 To 0 Step -1
                If String.Equals(Items(j).PropertyName, item.PropertyName, StringComparison.OrdinalIgnoreCase) Then
                    RemoveItem(j) : If j < index Then index -= 1
                End If
            Next
            MyBase.InsertItem(Math.Min(index, Count), item)
        End Sub
    End Class

    Public Class XRSummary
        Public Property Func As SummaryFunc = SummaryFunc.Sum
        Public Property Running As SummaryRunning = SummaryRunning.None
        Public Property FormatString As String = ""
        Friend Count As Integer, Sum As Double
        Friend Function Result() As String
            Return String.Format(If(FormatString = "", "{0}", FormatString), If(Func = SummaryFunc.Count, CObj(Count), Sum))
        End Function
    End Class

    Public Class XRCollection(Of T As XRControl)
        Inherits Collection(Of T)
        Private ReadOnly owner As XRControl
        Friend Sub New(o As XRControl)
            owner = o
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.ParentCtl = owner
            MyBase.InsertItem(index, item)
        End Sub
        Public Sub AddRange(items As T())
            For Each x In items : Add(x) : Next
        End Sub
    End Class

    Public Class XRControl
        Inherits Component
        Implements ISupportInitialize
        Friend ParentCtl As XRControl
        Private ctls As XRCollection(Of XRControl)
        Private fore, back, bcol As Color, fnt As Font
        Private bs As BorderSide?, bw As Integer?, al As TextAlignment?
        Private Shared ReadOnly DefFont As New Font("Times New Roman", 9.75F)

        Public Event BeforePrint As PrintEventHandler
        Public Event AfterPrint As EventHandler
        Public Event Draw As DrawEventHandler

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Tag As Object
        Public Property Visible As Boolean = True
        Public Property Multiline As Boolean
        Public Property Location As Point
        Public Property Size As Size
        Public Property Padding As PaddingInfo
        Public Property Dock As XRDockStyle
        Public Property StyleName As String = ""
        Public Property OddStyleName As String = ""
        Public Property EvenStyleName As String = ""
        Public Property Summary As XRSummary
        Public ReadOnly Property ParentStyleUsing As New StyleUsing
        Public ReadOnly Property DataBindings As New XRBindingCollection

        Public ReadOnly Property Controls As XRCollection(Of XRControl)
            Get
                If ctls Is Nothing Then ctls = New XRCollection(Of XRControl)(Me)
                Return ctls
            End Get
        End Property
        Friend ReadOnly Property HasControls As Boolean
            Get
                Return ctls IsNot Nothing AndAlso ctls.Count > 0
            End Get
        End Property

        Public Property Left As Integer
            Get
                Return Location.X
            End Get
            Set(value As Integer)
                Location = New Point(value, Location.Y)
            End Set
        End Property
        Public Property Top As Integer
            Get
                Return Location.Y
            End Get
            Set(value As Integer)
                Location = New Point(Location.X, value)
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return Size.Width
            End Get
            Set(value As Integer)
                Size = New Size(value, Size.Height)
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return Size.Height
            End Get
            Set(value As Integer)
                Size = New Size(Size.Width, value)
            End Set
        End Property

        ' Appearance: the getters give the value in effect (own, else style, else parent's).
        Public Property ForeColor As Color
            Get
                Return Eff(0, Color.Black)
            End Get
            Set(value As Color)
                fore = value
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return Eff(1, Color.Transparent)
            End Get
            Set(value As Color)
                back = value
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return Eff(2, Color.Black)
            End Get
            Set(value As Color)
                bcol = value
            End Set
        End Property
        Public Property Font As Font
            Get
                Return Eff(3, DefFont)
            End Get
            Set(value As Font)
                fnt = value
            End Set
        End Property
        Public Property Borders As BorderSide
            Get
                Return Eff(4, BorderSide.None)
            End Get
            Set(value As BorderSide)
                bs = value
            End Set
        End Property
        Public Property BorderWidth As Integer
            Get
                Return Eff(5, 1)
            End Get
            Set(value As Integer)
                bw = value
            End Set
        End Property
        Public Property TextAlignment As TextAlignment
            Get
                Return Eff(6, TextAlignment.TopLeft)
            End Get
            Set(value As TextAlignment)
                al = value
            End Set
        End Property

        Private Function Own(k As Integer) As Object
            Select Case k
                Case 0 : If Not fore.IsEmpty Then Return fore
                Case 1 : If Not back.IsEmpty Then Return back
                Case 2 : If Not bcol.IsEmpty Then Return bcol
                Case 3 : Return fnt
                Case 4 : If bs.HasValue Then Return bs.Value
                Case 5 : If bw.HasValue Then Return bw.Value
                Case 6 : If al.HasValue Then Return al.Value
            End Select
            Return Nothing
        End Function
        Private Shared Function FromStyle(s As XRControlStyle, k As Integer) As Object
            Select Case k
                Case 1 : If Not s.BackColor.IsEmpty Then Return s.BackColor
                Case 2 : If Not s.BorderColor.IsEmpty Then Return s.BorderColor
                Case 3 : Return s.Font
                Case 4 : If s.bs.HasValue Then Return s.bs.Value
                Case 6 : If s.al.HasValue Then Return s.al.Value
            End Select
            Return Nothing
        End Function
        Private Function Inherits_(k As Integer) As Boolean
            Dim u = ParentStyleUsing
            Select Case k
                Case 0 : Return u.UseForeColor
                Case 1 : Return u.UseBackColor
                Case 2 : Return u.UseBorderColor
                Case 3 : Return u.UseFont
                Case 4 : Return u.UseBorders
                Case 5 : Return u.UseBorderWidth
            End Select
            Return True
        End Function
        Private Function Eff(k As Integer, def As Object) As Object
            Dim c = Me
            Do While c IsNot Nothing
                Dim v = c.Own(k)
                If v IsNot Nothing Then Return v
                Dim s = c.CurStyle
                If s IsNot Nothing Then v = FromStyle(s, k) : If v IsNot Nothing Then Return v
                If Not c.Inherits_(k) Then Exit Do
                c = c.ParentCtl
            Loop
            Return def
        End Function

        Friend ReadOnly Property Report As XtraReport
            Get
                Dim c = Me
                Do While c IsNot Nothing AndAlso Not TypeOf c Is XtraReport : c = c.ParentCtl : Loop
                Return c
            End Get
        End Property
        ' Odd/even style while a detail row prints (first row = even), else StyleName.
        Private Function CurStyle() As XRControlStyle
            Dim rep = Report
            If rep Is Nothing Then Return Nothing
            Dim n = ""
            If rep.RowIndex >= 0 Then n = If(rep.RowIndex Mod 2 = 0, EvenStyleName, OddStyleName)
            If String.IsNullOrEmpty(n) Then n = StyleName
            If String.IsNullOrEmpty(n) Then Return Nothing
            Return rep.StyleSheet.Find(n)
        End Function

        Friend Sub OnBeforePrint(e As PrintEventArgs)
            RaiseEvent BeforePrint(Me, e)
        End Sub
        Friend Sub OnAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub

        ' Fills this control (and its children) at ox/oy: bound text, BeforePrint, bricks, Draw, AfterPrint.
        Friend Overridable Function Render(ox As Single, oy As Single, list As List(Of Brick), rep As XtraReport) As Boolean
            rep.ApplyData(Me)
            Dim e As New PrintEventArgs
            OnBeforePrint(e)
            If e.Cancel OrElse Not Visible Then Return False
            Dim r As New RectangleF(ox + Left, oy + Top, Width, Height)
            Dim b = MakeBrick(r)
            If b IsNot Nothing Then list.Add(b)
            RenderChildren(r, list, rep)
            RaiseEvent Draw(Me, New DrawEventArgs(r))
            OnAfterPrint()
            Return True
        End Function
        Friend Overridable Sub RenderChildren(r As RectangleF, list As List(Of Brick), rep As XtraReport)
            If ctls Is Nothing Then Return
            For Each c In ctls.ToList : c.Render(r.X, r.Y, list, rep) : Next
        End Sub
        ' A box: background and borders only (none when there is nothing to draw).
        Friend Overridable Function MakeBrick(r As RectangleF) As Brick
            Dim bk = BackColor, bd = Borders
            If bk.A = 0 AndAlso bd = BorderSide.None Then Return Nothing
            Return New Brick With {.Rect = r, .BackColor = bk, .Borders = bd, .BorderColor = BorderColor, .BorderWidth = BorderWidth}
        End Function

        Friend Iterator Function AllControls() As IEnumerable(Of XRControl)
            For Each c In ChildList()
                Yield c
                For Each d In c.AllControls : Yield d : Next
            Next
        End Function
        Friend Overridable Function ChildList() As IEnumerable(Of XRControl)
            If ctls Is Nothing Then Return New XRControl() {}
            Return ctls
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl
        Friend Overrides Function MakeBrick(r As RectangleF) As Brick
            ' A cell holding other controls shows them, not its own text.
            Return New Brick With {.Rect = r, .BackColor = BackColor, .Borders = Borders, .BorderColor = BorderColor,
                .BorderWidth = BorderWidth, .Text = If(HasControls, "", Text), .Font = Font, .ForeColor = ForeColor,
                .Alignment = TextAlignment, .Padding = Padding}
        End Function
    End Class

    Public Class XRTableCell
        Inherits XRLabel
    End Class

    Public Class XRPageInfo
        Inherits XRLabel
        Public Property PageInfo As PageInfo = DevExpress.XtraPrinting.PageInfo.NumberOfTotal
        Public Property Format As String = ""
        Friend Overrides Function MakeBrick(r As RectangleF) As Brick
            Dim b = MyBase.MakeBrick(r)
            b.Info = PageInfo : b.Format = Format
            Return b
        End Function
    End Class

    Public Class XRPanel
        Inherits XRControl
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Public Property Image As Image
        Public Property Sizing As ImageSizeMode
        Friend Overrides Function MakeBrick(r As RectangleF) As Brick
            Dim b = If(MyBase.MakeBrick(r), New Brick With {.Rect = r})
            b.Image = Image : b.Sizing = Sizing
            Return b
        End Function
    End Class

    Public Class XRTableRow
        Inherits XRControl
        Public ReadOnly Property Cells As XRCollection(Of XRTableCell)
        Public Sub New()
            Cells = New XRCollection(Of XRTableCell)(Me)
        End Sub
        ' Cells sit side by side across the row's height.
        Friend Overrides Sub RenderChildren(r As RectangleF, list As List(Of Brick), rep As XtraReport)
            Dim x = 0
            For Each c In Cells.ToList
                c.Location = New Point(x, 0) : c.Height = Height : x += c.Width
                c.Render(r.X, r.Y, list, rep)
            Next
        End Sub
        Friend Overrides Function ChildList() As IEnumerable(Of XRControl)
            Return Cells
        End Function
    End Class

    Public Class XRTable
        Inherits XRControl
        Public ReadOnly Property Rows As XRCollection(Of XRTableRow)
        Public Sub New()
            Rows = New XRCollection(Of XRTableRow)(Me)
        End Sub
        Friend Overrides Sub RenderChildren(r As RectangleF, list As List(Of Brick), rep As XtraReport)
            Dim y = 0
            For Each rw In Rows.ToList
                rw.Location = New Point(0, y) : rw.Width = Width : y += rw.Height
                rw.Render(r.X, r.Y, list, rep)
            Next
        End Sub
        Friend Overrides Function ChildList() As IEnumerable(Of XRControl)
            Return Rows
        End Function
    End Class

    Public Class Band
        Inherits XRControl
    End Class
    Public Class DetailBand
        Inherits Band
    End Class
    Public Class PageHeaderBand
        Inherits Band
    End Class
    Public Class PageFooterBand
        Inherits Band
    End Class
    Public Class ReportHeaderBand
        Inherits Band
    End Class
    Public Class ReportFooterBand
        Inherits Band
    End Class

    Public Class XtraReport
        Inherits Band
        Friend RowIndex As Integer = -1
        Private curRow As DataRow, rows As List(Of DataRow), built As Boolean
        Private pages As List(Of Page), pg As Page, y As Single, headerEnd As Single
        Private pw, ph As Single
        Private ps As DevExpress.XtraPrinting.PrintingSystem

        Public ReadOnly Property Bands As XRCollection(Of Band)
        Public ReadOnly Property StyleSheet As New XRControlStyleSheet
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property Landscape As Boolean
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property Margins As New System.Drawing.Printing.Margins(100, 100, 100, 100)

        Public Sub New()
            Bands = New XRCollection(Of Band)(Me)
        End Sub

        Public ReadOnly Property PrintingSystem As DevExpress.XtraPrinting.PrintingSystem
            Get
                If ps Is Nothing Then ps = New DevExpress.XtraPrinting.PrintingSystem
                Return ps
            End Get
        End Property

        Friend Overrides Function ChildList() As IEnumerable(Of XRControl)
            Return Bands
        End Function

        Public Sub ShowPreviewDialog()
            If Not built Then CreateDocument()
            PrintingSystem.ShowPreviewDialog()
        End Sub

        ' Lays the bands out on pages: report header once, page header/footer on every page, the
        ' detail band once per data row, report footer last.
        Public Sub CreateDocument()
            built = True
            pw = PageWidth : ph = PageHeight
            If Landscape AndAlso pw < ph Then pw = PageHeight : ph = PageWidth
            rows = GetRows()
            pages = New List(Of Page)
            For Each c In AllControls()
                If c.Summary IsNot Nothing Then c.Summary.Count = 0 : c.Summary.Sum = 0
            Next
            RowIndex = -1
            curRow = If(rows IsNot Nothing AndAlso rows.Count > 0, rows(0), Nothing)
            Dim e As New PrintEventArgs
            OnBeforePrint(e)
            If Not e.Cancel Then
                NewPage(True)
                Dim det = GetBand(Of DetailBand)()
                If det IsNot Nothing Then
                    If rows Is Nothing Then
                        PlaceBand(det, True)
                    Else
                        For i = 0 To rows.Count - 1
                            RowIndex = i : curRow = rows(i)
                            Accumulate()
                            PlaceBand(det, True)
                        Next
                        RowIndex = -1
                    End If
                End If
                PlaceBand(GetBand(Of ReportFooterBand)(), True)
                EndPage()
                OnAfterPrint()
            End If
            PrintingSystem.SetPages(pages)
        End Sub

        Private Function GetBand(Of T As Band)() As T
            Return Bands.OfType(Of T).FirstOrDefault
        End Function

        Private Sub NewPage(first As Boolean)
            pg = New Page With {.PageSize = New SizeF(pw, ph)}
            pages.Add(pg)
            y = Margins.Top
            For Each c In AllControls()
                If c.Summary IsNot Nothing AndAlso c.Summary.Running = SummaryRunning.Page Then c.Summary.Count = 0 : c.Summary.Sum = 0
            Next
            If first Then PlaceBand(GetBand(Of ReportHeaderBand)(), False)
            PlaceBand(GetBand(Of PageHeaderBand)(), False)
            headerEnd = y
        End Sub

        Private Sub EndPage()
            Dim f = GetBand(Of PageFooterBand)()
            If f Is Nothing OrElse Not f.Visible Then Return
            y = ph - Margins.Bottom - f.Height
            PlaceBand(f, False)
        End Sub

        Private Sub PlaceBand(b As Band, fit As Boolean)
            If b Is Nothing Then Return
            Dim tmp As New List(Of Brick)
            If Not b.Render(Margins.Left, 0, tmp, Me) Then Return
            Dim h As Single = b.Height
            For Each k In tmp : h = Math.Max(h, k.Rect.Bottom) : Next
            Dim f = GetBand(Of PageFooterBand)()
            Dim limit = ph - Margins.Bottom - If(f IsNot Nothing AndAlso f.Visible, f.Height, 0)
            If fit AndAlso y + h > limit AndAlso y > headerEnd Then
                EndPage() : NewPage(False)
            End If
            For Each k In tmp
                k.Rect.Offset(0, y) : pg.Bricks.Add(k)
            Next
            y += h
        End Sub

        ' Running summaries take each detail row into account.
        Private Sub Accumulate()
            For Each c In AllControls()
                Dim s = c.Summary
                If s Is Nothing OrElse s.Running = SummaryRunning.None Then Continue For
                s.Count += 1
                Dim b = c.DataBindings("Text")
                If b IsNot Nothing Then s.Sum += Val(FormatValue(Resolve(b), ""))
            Next
        End Sub

        Friend Sub ApplyData(c As XRControl)
            Dim b = c.DataBindings("Text")
            If b IsNot Nothing Then c.Text = FormatValue(Resolve(b), b.FormatString)
            Dim s = c.Summary
            If s IsNot Nothing AndAlso s.Running <> SummaryRunning.None AndAlso s.Func <> SummaryFunc.Custom Then c.Text = s.Result
        End Sub

        Private Shared Function FormatValue(v As Object, f As String) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If f = "" Then Return v.ToString
            If f.Contains("{") Then Return String.Format(f, v)
            If TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(f, Nothing)
            Return v.ToString
        End Function

        ' The table a binding names (Nothing when its path names no table) and its column.
        Private Shared Function TableOf(b As XRBinding, ByRef col As String) As DataTable
            Dim m = b.DataMember, i = m.LastIndexOf("."c), t As DataTable = Nothing
            col = m.Substring(i + 1)
            If TypeOf b.DataSource Is DataSet Then
                Dim ds = DirectCast(b.DataSource, DataSet)
                If i > 0 AndAlso ds.Tables.Contains(m.Substring(0, i)) Then t = ds.Tables(m.Substring(0, i))
            ElseIf TypeOf b.DataSource Is DataView Then
                t = DirectCast(b.DataSource, DataView).Table
            ElseIf TypeOf b.DataSource Is DataTable Then
                t = DirectCast(b.DataSource, DataTable)
            End If
            Return t
        End Function

        ' The current row's value when the row has the column, else the named table's first row.
        Private Function Resolve(b As XRBinding) As Object
            Dim col As String = Nothing
            Dim t = TableOf(b, col)
            If curRow IsNot Nothing AndAlso (t Is Nothing OrElse t Is curRow.Table) AndAlso curRow.Table.Columns.Contains(col) Then
                If curRow.RowState = DataRowState.Deleted OrElse curRow.RowState = DataRowState.Detached Then Return Nothing
                Return curRow(col)
            End If
            If t IsNot Nothing AndAlso t.Columns.Contains(col) AndAlso t.Rows.Count > 0 Then Return t.Rows(0)(col)
            Return Nothing
        End Function

        ' Rows of DataSource/DataMember; when DataMember names no table there, the table the detail band is bound to.
        Private Function GetRows() As List(Of DataRow)
            Dim v As DataView = Nothing
            If TypeOf DataSource Is DataView Then
                v = DataSource
            ElseIf TypeOf DataSource Is DataTable Then
                v = DirectCast(DataSource, DataTable).DefaultView
            ElseIf TypeOf DataSource Is DataSet Then
                Dim ds = DirectCast(DataSource, DataSet)
                If DataMember <> "" AndAlso ds.Tables.Contains(DataMember) Then v = ds.Tables(DataMember).DefaultView
            End If
            If v Is Nothing AndAlso DataSource IsNot Nothing Then
                Dim det = GetBand(Of DetailBand)()
                If det IsNot Nothing Then
                    For Each c In det.AllControls
                        Dim b = c.DataBindings("Text"), col As String = Nothing
                        If b Is Nothing Then Continue For
                        Dim t = TableOf(b, col)
                        If t IsNot Nothing Then
                            v = If(TypeOf b.DataSource Is DataView, DirectCast(b.DataSource, DataView), t.DefaultView)
                            Exit For
                        End If
                    Next
                End If
            End If
            If v Is Nothing Then Return Nothing
            Return v.Cast(Of DataRowView).Select(Function(r) r.Row).ToList
        End Function
    End Class
End Namespace
