<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BarEmailManager
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barComposeMail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barReply As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barForward As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDeleted As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSendReceive As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barSubReceived As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSubSend As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barsubSendReceive As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BarEmailManager))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.barComposeMail = New DevExpress.XtraBars.BarButtonItem
        Me.barReply = New DevExpress.XtraBars.BarButtonItem
        Me.barForward = New DevExpress.XtraBars.BarButtonItem
        Me.barSendReceive = New DevExpress.XtraBars.BarSubItem
        Me.barSubReceived = New DevExpress.XtraBars.BarButtonItem
        Me.barSubSend = New DevExpress.XtraBars.BarButtonItem
        Me.barsubSendReceive = New DevExpress.XtraBars.BarButtonItem
        Me.barPrint = New DevExpress.XtraBars.BarButtonItem
        Me.barDeleted = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.barButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.AllowShowToolbarsPopup = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barComposeMail, Me.barReply, Me.barForward, Me.barSendReceive, Me.barPrint, Me.barDeleted, Me.barSubReceived, Me.barSubSend, Me.barsubSendReceive, Me.barButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3})
        Me.BarManager1.MaxItemId = 24
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 2"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barComposeMail, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barReply, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barForward, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.Caption Or DevExpress.XtraBars.BarLinkUserDefines.PaintStyle), DevExpress.XtraBars.BarLinkUserDefines), Me.barSendReceive, "Send/Receive", False, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barDeleted, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.Text = "Custom 2"
        '
        'barComposeMail
        '
        Me.barComposeMail.Caption = "Compose Mail"
        Me.barComposeMail.Glyph = CType(resources.GetObject("barComposeMail.Glyph"), System.Drawing.Image)
        Me.barComposeMail.Id = 0
        Me.barComposeMail.Name = "barComposeMail"
        '
        'barReply
        '
        Me.barReply.Caption = "Reply"
        Me.barReply.Glyph = CType(resources.GetObject("barReply.Glyph"), System.Drawing.Image)
        Me.barReply.Id = 1
        Me.barReply.Name = "barReply"
        '
        'barForward
        '
        Me.barForward.Caption = "Forward"
        Me.barForward.Glyph = CType(resources.GetObject("barForward.Glyph"), System.Drawing.Image)
        Me.barForward.Id = 2
        Me.barForward.Name = "barForward"
        '
        'barSendReceive
        '
        Me.barSendReceive.Caption = "Send/Receive"
        Me.barSendReceive.Glyph = CType(resources.GetObject("barSendReceive.Glyph"), System.Drawing.Image)
        Me.barSendReceive.Id = 4
        Me.barSendReceive.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barSubReceived), New DevExpress.XtraBars.LinkPersistInfo(Me.barSubSend), New DevExpress.XtraBars.LinkPersistInfo(Me.barsubSendReceive)})
        Me.barSendReceive.Name = "barSendReceive"
        '
        'barSubReceived
        '
        Me.barSubReceived.Caption = "Receive All"
        Me.barSubReceived.Glyph = CType(resources.GetObject("barSubReceived.Glyph"), System.Drawing.Image)
        Me.barSubReceived.Id = 18
        Me.barSubReceived.ImageIndex = 5
        Me.barSubReceived.Name = "barSubReceived"
        '
        'barSubSend
        '
        Me.barSubSend.Caption = "Send All"
        Me.barSubSend.Glyph = CType(resources.GetObject("barSubSend.Glyph"), System.Drawing.Image)
        Me.barSubSend.Id = 19
        Me.barSubSend.ImageIndex = 4
        Me.barSubSend.Name = "barSubSend"
        '
        'barsubSendReceive
        '
        Me.barsubSendReceive.Caption = "Send/Receive"
        Me.barsubSendReceive.Glyph = CType(resources.GetObject("barsubSendReceive.Glyph"), System.Drawing.Image)
        Me.barsubSendReceive.Id = 20
        Me.barsubSendReceive.ImageIndex = 5
        Me.barsubSendReceive.Name = "barsubSendReceive"
        '
        'barPrint
        '
        Me.barPrint.Caption = "Print"
        Me.barPrint.Glyph = CType(resources.GetObject("barPrint.Glyph"), System.Drawing.Image)
        Me.barPrint.Id = 7
        Me.barPrint.Name = "barPrint"
        '
        'barDeleted
        '
        Me.barDeleted.Caption = "Delete"
        Me.barDeleted.Glyph = CType(resources.GetObject("barDeleted.Glyph"), System.Drawing.Image)
        Me.barDeleted.Id = 8
        Me.barDeleted.Name = "barDeleted"
        '
        'barButtonItem1
        '
        Me.barButtonItem1.ActAsDropDown = True
        Me.barButtonItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.barButtonItem1.Caption = "send/Receive"
        Me.barButtonItem1.DropDownControl = Me.PopupMenu1
        Me.barButtonItem1.Id = 21
        Me.barButtonItem1.Name = "barButtonItem1"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Send All"
        Me.BarButtonItem2.Id = 22
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Receive All"
        Me.BarButtonItem3.Id = 23
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarEmailManager
        '
        Me.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Appearance.Options.UseBackColor = True
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "BarEmailManager"
        Me.Size = New System.Drawing.Size(550, 35)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
