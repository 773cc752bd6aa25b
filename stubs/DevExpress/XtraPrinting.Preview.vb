' Stand-in for DevExpress.XtraPrinting.Preview: the preview toolbar (PrintBarManager, PreviewBar and the
' command items) on top of the XtraBars stand-in. Each item runs its PrintingSystemCommand on the manager's
' PrintControl and is enabled when that control can run it; static items show the page numbers.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraPrinting.Preview
    Public Class PrintBarManager
        Inherits BarManager
        Private pc As DevExpress.XtraPrinting.Control.PrintControl
        Public Property ColorPopupControlContainer As ColorPopupControlContainer
        Public Property MultiplePagesControlContainer As MultiplePagesControlContainer
        Public Property PreviewBar As PreviewBar
        Public Property ZoomItem As Object
        Public Property ImageStream As Object

        Public Property PrintControl As DevExpress.XtraPrinting.Control.PrintControl
            Get
                Return pc
            End Get
            Set(value As DevExpress.XtraPrinting.Control.PrintControl)
                If pc IsNot Nothing Then RemoveHandler pc.StateChanged, AddressOf UpdateItems
                pc = value
                If pc IsNot Nothing Then AddHandler pc.StateChanged, AddressOf UpdateItems
                UpdateItems(Nothing, EventArgs.Empty)
            End Set
        End Property

        Public Overrides Sub BuildBars()
            MyBase.BuildBars()
            UpdateItems(Nothing, EventArgs.Empty)
        End Sub

        Private Sub UpdateItems(sender As Object, e As EventArgs)
            For Each it In Items
                Dim cmd = PrintingSystemCommand.None
                If TypeOf it Is PrintPreviewBarItem Then cmd = DirectCast(it, PrintPreviewBarItem).Command
                If TypeOf it Is PrintPreviewBarCheckItem Then cmd = DirectCast(it, PrintPreviewBarCheckItem).Command
                If cmd <> PrintingSystemCommand.None Then it.Enabled = pc IsNot Nothing AndAlso pc.CanExecute(cmd)
                Dim st = TryCast(it, PrintPreviewStaticItem)
                If st Is Nothing OrElse pc Is Nothing Then Continue For
                If st.Type = "CurrentPageNo" Then st.Caption = "Current Page No: " & If(pc.PageCount = 0, "none", CStr(pc.SelectedPageIndex + 1))
                If st.Type = "TotalPageNo" Then st.Caption = "Total Page No: " & pc.PageCount
            Next
        End Sub

        Friend Sub Run(cmd As PrintingSystemCommand)
            If pc IsNot Nothing Then pc.ExecCommand(cmd)
        End Sub
    End Class

    Public Class PreviewBar
        Inherits Bar
    End Class

    Public Class PrintPreviewBarItem
        Inherits BarButtonItem
        Public Property Command As PrintingSystemCommand
        Public Property GroupIndex As Integer
        Protected Friend Overrides Sub OnClick(link As BarItemLink)
            MyBase.OnClick(link)
            Down = False
            Dim m = TryCast(Manager, PrintBarManager)
            If m IsNot Nothing Then m.Run(Command)
        End Sub
    End Class

    Public Class PrintPreviewBarCheckItem
        Inherits BarCheckItem
        Public Property Command As PrintingSystemCommand
        Public Property GroupIndex As Integer
        Protected Friend Overrides Sub OnClick(link As BarItemLink)
            MyBase.OnClick(link)
            Dim m = TryCast(Manager, PrintBarManager)
            If m IsNot Nothing Then m.Run(Command)
        End Sub
    End Class

    Public Class PrintPreviewStaticItem
        Inherits BarStaticItem
        Public Property Type As String = ""
    End Class

    Public Class ColorPopupControlContainer
        Inherits PopupControlContainer
        Public Property ColorRectangle As Rectangle
        Public Property DrawColorRectangle As Boolean
        Public Property Item As PrintPreviewBarItem
        Public Property ResultColor As Color
    End Class

    Public Class MultiplePagesControlContainer
        Inherits PopupControlContainer
    End Class

    Public Class PrintPreviewRepositoryItemComboBox
        Inherits RepositoryItemComboBox
        Public Property AutoComplete As Boolean = True
        Public Property DropDownRows As Integer = 7
    End Class
End Namespace
