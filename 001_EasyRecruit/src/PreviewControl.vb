Public Class PreviewControl

    ''' <summary>
    ''' InitializeComponent must run here, or every toolbar and printing field stays Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
