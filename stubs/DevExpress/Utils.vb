' Stand-in for DevExpress.Utils (appearance objects, formats, image collections, tooltips, wait dialog),
' written from how EasyRecruit/HTMLEditor call it; built on WinForms.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Globalization

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum
    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum
    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum
    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum
    Public Enum ToolTipIconType
        None
        Application
        [Error]
        Exclamation
        Information
        Question
        Warning
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseImage As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Friend Owner As AppearanceObject
        Private h As HorzAlignment, v As VertAlignment, w As WordWrap
        Public Property HAlignment As HorzAlignment
            Get
                Return h
            End Get
            Set(value As HorzAlignment)
                h = value : Owner?.RaiseChanged()
            End Set
        End Property
        Public Property VAlignment As VertAlignment
            Get
                Return v
            End Get
            Set(value As VertAlignment)
                v = value : Owner?.RaiseChanged()
            End Set
        End Property
        Public Property WordWrap As WordWrap
            Get
                Return w
            End Get
            Set(value As WordWrap)
                w = value : Owner?.RaiseChanged()
            End Set
        End Property
        ' ContentAlignment equivalent of the horizontal/vertical settings
        Public Function ToContentAlignment(def As ContentAlignment) As ContentAlignment
            If h = HorzAlignment.Default AndAlso v = VertAlignment.Default Then Return def
            Dim col As Integer = If(h = HorzAlignment.Center, 1, If(h = HorzAlignment.Far, 2, If(h = HorzAlignment.Near, 0, ColOf(def))))
            Dim row As Integer = If(v = VertAlignment.Center, 1, If(v = VertAlignment.Bottom, 2, If(v = VertAlignment.Top, 0, RowOf(def))))
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function
        Private Shared Function ColOf(a As ContentAlignment) As Integer
            Dim n As Integer = CInt(a)
            Return If((n And &H111) <> 0, 0, If((n And &H222) <> 0, 1, 2))
        End Function
        Private Shared Function RowOf(a As ContentAlignment) As Integer
            Dim n As Integer = CInt(a)
            Return If(n < &H10, 0, If(n < &H100, 1, 2))
        End Function
    End Class

    ' Holds colours/font/image of a visual element; owners listen to Changed to apply them.
    Public Class AppearanceObject
        Private bc, bc2, brc, fc As Color
        Private fnt As Font
        Private img As Image
        Private ia As ContentAlignment = ContentAlignment.MiddleCenter
        Private gm As LinearGradientMode
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions
        Public Event Changed As EventHandler

        Public Sub New()
            TextOptions = New TextOptions With {.Owner = Me}
        End Sub

        Public Shared ReadOnly Property DefaultFont As Font
            Get
                Return Control.DefaultFont
            End Get
        End Property

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property BackColor As Color
            Get
                Return bc
            End Get
            Set(value As Color)
                bc = value : Options.UseBackColor = True : RaiseChanged()
            End Set
        End Property
        Public Property BackColor2 As Color
            Get
                Return bc2
            End Get
            Set(value As Color)
                bc2 = value : RaiseChanged()
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return brc
            End Get
            Set(value As Color)
                brc = value : Options.UseBorderColor = True : RaiseChanged()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return fc
            End Get
            Set(value As Color)
                fc = value : Options.UseForeColor = True : RaiseChanged()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return If(fnt, DefaultFont)
            End Get
            Set(value As Font)
                fnt = value : Options.UseFont = True : RaiseChanged()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value : Options.UseImage = True : RaiseChanged()
            End Set
        End Property
        Public Property ImageAlign As ContentAlignment
            Get
                Return ia
            End Get
            Set(value As ContentAlignment)
                ia = value : RaiseChanged()
            End Set
        End Property
        Public Property GradientMode As LinearGradientMode
            Get
                Return gm
            End Get
            Set(value As LinearGradientMode)
                gm = value : RaiseChanged()
            End Set
        End Property

        Public ReadOnly Property HasFont As Boolean
            Get
                Return fnt IsNot Nothing
            End Get
        End Property

        Public Sub Assign(src As AppearanceObject)
            bc = src.bc : bc2 = src.bc2 : brc = src.brc : fc = src.fc : fnt = src.fnt : img = src.img : gm = src.gm
            TextOptions.HAlignment = src.TextOptions.HAlignment
            TextOptions.VAlignment = src.TextOptions.VAlignment
            RaiseChanged()
        End Sub

        ' Copies the set colours and font onto a WinForms control.
        Public Sub ApplyTo(c As Control)
            If Not bc.IsEmpty Then c.BackColor = bc
            If Not fc.IsEmpty Then c.ForeColor = fc
            If fnt IsNot Nothing Then c.Font = fnt
        End Sub
    End Class

    Public Class AppearanceDefault
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property BackColor2 As Color
        Public Property GradientMode As LinearGradientMode
        Public Sub New()
        End Sub
        Public Sub New(foreColor As Color, backColor As Color, borderColor As Color, backColor2 As Color, gradientMode As LinearGradientMode)
            Me.ForeColor = foreColor : Me.BackColor = backColor : Me.BorderColor = borderColor
            Me.BackColor2 = backColor2 : Me.GradientMode = gradientMode
        End Sub
        Public Sub New(foreColor As Color, backColor As Color)
            Me.ForeColor = foreColor : Me.BackColor = backColor
        End Sub
    End Class

    Public Class AppearanceHelper
        Public Shared Sub Apply(appearance As AppearanceObject, def As AppearanceDefault)
            If Not def.ForeColor.IsEmpty Then appearance.ForeColor = def.ForeColor
            If Not def.BackColor.IsEmpty Then appearance.BackColor = def.BackColor
            If Not def.BorderColor.IsEmpty Then appearance.BorderColor = def.BorderColor
            If Not def.BackColor2.IsEmpty Then appearance.BackColor2 = def.BackColor2
            appearance.GradientMode = def.GradientMode
        End Sub
    End Class

    ' Display/edit format: FormatString applied according to FormatType; its owner listens to Changed.
    Public Class FormatInfo
        Private fs As String = ""
        Private ft As FormatType
        Public Event Changed As EventHandler
        Public Property FormatString As String
            Get
                Return fs
            End Get
            Set(value As String)
                fs = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property FormatType As FormatType
            Get
                Return ft
            End Get
            Set(value As FormatType)
                ft = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatString = "" OrElse FormatType = FormatType.None Then Return value.ToString()
            Try
                If FormatString.Contains("{") Then Return String.Format(FormatString, value)
                If TypeOf value Is IFormattable Then Return CType(value, IFormattable).ToString(FormatString, CultureInfo.CurrentCulture)
            Catch ex As FormatException
            End Try
            Return value.ToString()
        End Function
    End Class

    ' Images of an ImageCollection; may be indexed like a list.
    Public Class ImageCollectionImages
        Inherits System.Collections.ObjectModel.Collection(Of Image)
        Public Sub AddRange(images As IEnumerable(Of Image))
            For Each i In images : Add(i) : Next
        End Sub
        ' Out-of-range indexes give Nothing rather than an exception.
        Default Public Shadows ReadOnly Property Item(index As Integer) As Image
            Get
                Return If(index >= 0 AndAlso index < Count, MyBase.Item(index), Nothing)
            End Get
        End Property
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Images As New ImageCollectionImages
        Private stream As ImageCollectionStreamer
        Private size As New Size(16, 16)
        Private transp As Color

        Public Property ImageSize As Size
            Get
                Return size
            End Get
            Set(value As Size)
                size = value
                If stream IsNot Nothing Then ImageStream = stream
            End Set
        End Property
        Public Property TransparentColor As Color
            Get
                Return transp
            End Get
            Set(value As Color)
                transp = value
                If value.A = 0 Then Return
                For Each b In Images.OfType(Of Bitmap)() : b.MakeTransparent(value) : Next
            End Set
        End Property

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property ImageStream As ImageCollectionStreamer
            Get
                Return stream
            End Get
            Set(value As ImageCollectionStreamer)
                stream = value
                Images.Clear()
                If value IsNot Nothing Then Images.AddRange(value.Split(ImageSize))
            End Set
        End Property

        ' A WinForms ImageList holding the same images (for controls that need one).
        Public Function ToImageList() As ImageList
            Dim il As New ImageList With {.ImageSize = ImageSize, .ColorDepth = ColorDepth.Depth32Bit}
            For Each i In Images : il.Images.Add(i) : Next
            Return il
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Serialized form of an ImageCollection: a PNG strip of square (or ImageSize) tiles.
    <TypeConverter(GetType(ImageCollectionStreamerConverter)), Serializable>
    Public Class ImageCollectionStreamer
        Public ReadOnly Property Data As Byte()
        Public Sub New(data As Byte())
            Me.Data = data
        End Sub

        Public Function Split(tile As Size) As List(Of Image)
            Dim res As New List(Of Image)
            If Data Is Nothing OrElse Data.Length = 0 Then Return res
            Using ms As New IO.MemoryStream(Data), strip As New Bitmap(ms)
                Dim w As Integer = tile.Width, h As Integer = tile.Height
                If h <> strip.Height OrElse w <= 0 Then h = strip.Height : w = h
                If w <= 0 Then Return res
                For x As Integer = 0 To strip.Width - w Step w
                    Dim b As New Bitmap(w, h, Imaging.PixelFormat.Format32bppArgb)
                    Using g = Graphics.FromImage(b)
                        g.DrawImage(strip, New Rectangle(0, 0, w, h), New Rectangle(x, 0, w, h), GraphicsUnit.Pixel)
                    End Using
                    res.Add(b)
                Next
            End Using
            Return res
        End Function
    End Class

    Public Class ImageCollectionStreamerConverter
        Inherits TypeConverter
        Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
            Return sourceType Is GetType(Byte()) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function
        Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As CultureInfo, value As Object) As Object
            If TypeOf value Is Byte() Then Return New ImageCollectionStreamer(CType(value, Byte()))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
        Public Overrides Function CanConvertTo(context As ITypeDescriptorContext, destinationType As Type) As Boolean
            Return destinationType Is GetType(Byte()) OrElse MyBase.CanConvertTo(context, destinationType)
        End Function
        Public Overrides Function ConvertTo(context As ITypeDescriptorContext, culture As CultureInfo, value As Object, destinationType As Type) As Object
            If destinationType Is GetType(Byte()) Then Return CType(value, ImageCollectionStreamer).Data
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class

    Public Class ToolTipControllerShowEventArgs
        Inherits EventArgs
        Public Property ToolTip As String
        Public Property Title As String
        Public Property IconType As ToolTipIconType
        Public Property SelectedControl As Control
    End Class

    ' Shows tooltips for controls that name it as their ToolTipController; BeforeShow may change text/title.
    Public Class ToolTipController
        Inherits Component
        Private ReadOnly tip As New ToolTip
        Private ReadOnly texts As New Dictionary(Of Control, String)
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceTitle As New AppearanceObject
        Public Property Rounded As Boolean
        Public Property ShowBeak As Boolean
        Public Property ActiveObject As Object
        Public Event BeforeShow As EventHandler(Of ToolTipControllerShowEventArgs)

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Sub SetToolTip(c As Control, text As String)
            If Not texts.ContainsKey(c) Then
                AddHandler c.MouseEnter, AddressOf OnEnter
                AddHandler c.MouseLeave, Sub() tip.Hide(c)
            End If
            texts(c) = text
        End Sub

        Private Sub OnEnter(sender As Object, e As EventArgs)
            Dim c = CType(sender, Control)
            ShowHint(c, texts(c), c)
        End Sub

        ' Shows a tip over control c for activeObject (e.g. an appointment under the mouse); BeforeShow may change it.
        Public Sub ShowHint(c As Control, text As String, activeObject As Object)
            Me.ActiveObject = activeObject
            Dim a As New ToolTipControllerShowEventArgs With {.ToolTip = text, .SelectedControl = c}
            RaiseEvent BeforeShow(Me, a)
            tip.ToolTipTitle = If(a.Title, "")
            tip.ToolTipIcon = If(a.IconType = ToolTipIconType.Information, ToolTipIcon.Info, If(a.IconType = ToolTipIconType.Error, ToolTipIcon.Error,
                              If(a.IconType = ToolTipIconType.Warning OrElse a.IconType = ToolTipIconType.Exclamation, ToolTipIcon.Warning, ToolTipIcon.None)))
            If String.IsNullOrEmpty(a.ToolTip) Then tip.Hide(c) Else tip.Show(a.ToolTip, c, c.PointToClient(Control.MousePosition) + New Size(12, 18), 5000)
        End Sub
        Public Sub HideHint(c As Control)
            tip.Hide(c)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ' Small modeless "please wait" window.
    Public Class WaitDialogForm
        Inherits Form
        Private ReadOnly lbl As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

        Public Sub New(caption As String, title As String)
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            TopMost = True
            ClientSize = New Size(260, 70)
            Text = title
            lbl.Text = caption
            Controls.Add(lbl)
            Show()
            Refresh()
        End Sub
        Public Sub New(caption As String)
            Me.New(caption, "Loading Data. Please Wait.")
        End Sub
        Public Sub New()
            Me.New("Loading Data. Please Wait.", "")
        End Sub

        Public Property Caption As String
            Get
                Return lbl.Text
            End Get
            Set(value As String)
                lbl.Text = value : lbl.Refresh()
            End Set
        End Property
        Public Sub SetCaption(newCaption As String)
            Caption = newCaption
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Drawing
    Public Class ObjectInfoArgs
        Public Property Bounds As Rectangle
        Public Property Graphics As Graphics
    End Class
End Namespace
