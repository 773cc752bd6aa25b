' Stand-in for the bits of the mshtml DOM the HTML editors reach through AxDHTMLEdit.DOM: the document's bgColor
' and the body's four margins. They are kept by the editor and written into <BODY> of DocumentHTML.
Namespace mshtml

    Public Class HTMLDocument
        Friend Changed As Action
        Private _bg As Object
        Public ReadOnly Property body As New HTMLBody(Me)

        ' "#ffffff" until a colour is set, like an empty page.
        Public Property bgColor As Object
            Get
                Return If(_bg, "#ffffff")
            End Get
            Set(ByVal value As Object)
                _bg = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property

        Friend ReadOnly Property BgSet As Object
            Get
                Return _bg
            End Get
        End Property

        Friend Sub Reset(ByVal bg As Object, ByVal m As Object())
            _bg = bg
            body.M = m
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class

    ' Margins are left, top, right, bottom; unset ones read as a browser's default (10 and 15 pixels).
    Public Class HTMLBody
        Private ReadOnly doc As HTMLDocument
        Friend M As Object() = New Object(3) {}
        Friend Sub New(ByVal d As HTMLDocument)
            doc = d
        End Sub

        Private Property Margin(ByVal i As Integer) As Object
            Get
                Return If(M(i), If(i Mod 2 = 0, 10, 15))
            End Get
            Set(ByVal value As Object)
                M(i) = value
                If doc.Changed IsNot Nothing Then doc.Changed()
            End Set
        End Property

        Public Property leftMargin As Object
            Get
                Return Margin(0)
            End Get
            Set(ByVal value As Object)
                Margin(0) = value
            End Set
        End Property
        Public Property topMargin As Object
            Get
                Return Margin(1)
            End Get
            Set(ByVal value As Object)
                Margin(1) = value
            End Set
        End Property
        Public Property rightMargin As Object
            Get
                Return Margin(2)
            End Get
            Set(ByVal value As Object)
                Margin(2) = value
            End Set
        End Property
        Public Property bottomMargin As Object
            Get
                Return Margin(3)
            End Get
            Set(ByVal value As Object)
                Margin(3) = value
            End Set
        End Property
    End Class

End Namespace
