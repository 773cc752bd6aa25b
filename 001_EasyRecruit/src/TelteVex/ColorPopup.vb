Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Namespace Global.TelteVex
    ''' <summary>
    ''' The colour choice that drops down from the font-colour button. A picked colour becomes
    ''' ResultColor, is applied to the selection, and the popup closes.
    ''' </summary>
    Public Class ColorPopup
        Private ReadOnly container As PopupControlContainer
        Private ReadOnly editor As AxDHTMLEDLib.AxDHTMLEdit
        Private _ResultColor As Color = Color.Black

        Public Sub New(ByVal container As PopupControlContainer, ByVal item As BarButtonItem, ByVal form As XtraForm, ByVal editor As AxDHTMLEDLib.AxDHTMLEdit)
            Me.container = container
            Me.editor = editor
            Dim colors() As Color = {Color.Black, Color.Gray, Color.Maroon, Color.Red, Color.Olive, Color.Yellow, Color.Green, Color.Lime,
                                     Color.Teal, Color.Aqua, Color.Navy, Color.Blue, Color.Purple, Color.Fuchsia, Color.Silver, Color.White}
            container.Controls.Clear()
            container.Size = New Size(8 * 20 + 4, 2 * 20 + 4)
            For i As Integer = 0 To colors.Length - 1
                Dim swatch As New Panel
                swatch.BackColor = colors(i)
                swatch.BorderStyle = BorderStyle.FixedSingle
                swatch.Bounds = New Rectangle(2 + (i Mod 8) * 20, 2 + (i \ 8) * 20, 18, 18)
                AddHandler swatch.Click, AddressOf Swatch_Click
                container.Controls.Add(swatch)
            Next
        End Sub

        Public Property ResultColor() As Color
            Get
                Return _ResultColor
            End Get
            Set(ByVal value As Color)
                _ResultColor = value
            End Set
        End Property

        Private Sub Swatch_Click(ByVal sender As Object, ByVal e As EventArgs)
            _ResultColor = DirectCast(sender, Panel).BackColor
            container.HidePopup()
            editor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_SETFORECOLOR, 0, ColorTranslator.ToHtml(_ResultColor))
        End Sub
    End Class
End Namespace
