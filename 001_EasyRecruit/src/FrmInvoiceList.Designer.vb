<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInvoiceList
	Inherits DevExpress.XtraEditors.XtraUserControl

	'UserControl overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
	Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
	Friend WithEvents cmdAdd As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents cmdPrint As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
	Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
	Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
	Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
	Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
	Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
	Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
	Friend WithEvents grdClients As DevExpress.XtraGrid.GridControl
	Friend WithEvents viewClients As DevExpress.XtraGrid.Views.Grid.GridView
	Friend WithEvents grdInvoice As DevExpress.XtraGrid.GridControl
	Friend WithEvents viewInvoice As DevExpress.XtraGrid.Views.Grid.GridView
	Friend WithEvents grdCandidate As DevExpress.XtraGrid.GridControl
	Friend WithEvents viewCandidate As DevExpress.XtraGrid.Views.Grid.GridView
	Friend WithEvents cmdEdit1 As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents lblTotalInvoice As System.Windows.Forms.Label
	Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
	Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
	Friend WithEvents cmdDelete As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents cmdRefresh As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents chkShowAllInvoices As DevExpress.XtraEditors.CheckEdit
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmInvoiceList))
        Me.grdCandidate = New DevExpress.XtraGrid.GridControl
        Me.viewCandidate = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.cmdAdd = New DevExpress.XtraBars.BarButtonItem
        Me.cmdEdit1 = New DevExpress.XtraBars.BarButtonItem
        Me.cmdDelete = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint = New DevExpress.XtraBars.BarButtonItem
        Me.cmdRefresh = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.grdInvoice = New DevExpress.XtraGrid.GridControl
        Me.viewInvoice = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblTotalInvoice = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.grdClients = New DevExpress.XtraGrid.GridControl
        Me.viewClients = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.chkShowAllInvoices = New DevExpress.XtraEditors.CheckEdit
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.grdCandidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewCandidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.grdInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.grdClients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewClients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chkShowAllInvoices.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdCandidate
        '
        Me.grdCandidate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCandidate.EmbeddedNavigator.Name = ""
        Me.grdCandidate.Location = New System.Drawing.Point(0, 0)
        Me.grdCandidate.MainView = Me.viewCandidate
        Me.grdCandidate.Name = "grdCandidate"
        Me.grdCandidate.Size = New System.Drawing.Size(463, 170)
        Me.grdCandidate.TabIndex = 0
        Me.grdCandidate.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewCandidate})
        '
        'viewCandidate
        '
        Me.viewCandidate.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewCandidate.GridControl = Me.grdCandidate
        Me.viewCandidate.Name = "viewCandidate"
        Me.viewCandidate.OptionsBehavior.Editable = False
        Me.viewCandidate.OptionsCustomization.AllowColumnMoving = False
        Me.viewCandidate.OptionsCustomization.AllowFilter = False
        Me.viewCandidate.OptionsCustomization.AllowSort = False
        Me.viewCandidate.OptionsMenu.EnableColumnMenu = False
        Me.viewCandidate.OptionsMenu.EnableFooterMenu = False
        Me.viewCandidate.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewCandidate.OptionsNavigation.UseTabKey = False
        Me.viewCandidate.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewCandidate.OptionsView.ShowAutoFilterRow = True
        Me.viewCandidate.OptionsView.ShowChildrenInGroupPanel = True
        Me.viewCandidate.OptionsView.ShowGroupPanel = False
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowMoveBarOnToolbar = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdAdd, Me.cmdPrint, Me.cmdEdit1, Me.cmdDelete, Me.cmdRefresh})
        Me.BarManager1.MaxItemId = 9
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 1"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdAdd, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdEdit1, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdRefresh, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Custom 1"
        '
        'cmdAdd
        '
        Me.cmdAdd.Caption = "&Add"
        Me.cmdAdd.Glyph = CType(resources.GetObject("cmdAdd.Glyph"), System.Drawing.Image)
        Me.cmdAdd.Id = 0
        Me.cmdAdd.Name = "cmdAdd"
        '
        'cmdEdit1
        '
        Me.cmdEdit1.Caption = "&Edit"
        Me.cmdEdit1.Glyph = CType(resources.GetObject("cmdEdit1.Glyph"), System.Drawing.Image)
        Me.cmdEdit1.Id = 6
        Me.cmdEdit1.Name = "cmdEdit1"
        '
        'cmdDelete
        '
        Me.cmdDelete.Caption = "&Delete"
        Me.cmdDelete.Glyph = CType(resources.GetObject("cmdDelete.Glyph"), System.Drawing.Image)
        Me.cmdDelete.Id = 7
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdPrint
        '
        Me.cmdPrint.Caption = "&Print"
        Me.cmdPrint.Glyph = CType(resources.GetObject("cmdPrint.Glyph"), System.Drawing.Image)
        Me.cmdPrint.Id = 3
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Caption = "&Refresh"
        Me.cmdRefresh.Glyph = CType(resources.GetObject("cmdRefresh.Glyph"), System.Drawing.Image)
        Me.cmdRefresh.Id = 8
        Me.cmdRefresh.Name = "cmdRefresh"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.XtraTabControl1.Location = New System.Drawing.Point(248, 320)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControl1.Size = New System.Drawing.Size(472, 200)
        Me.XtraTabControl1.TabIndex = 4
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.grdCandidate)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(463, 170)
        Me.XtraTabPage2.Text = "Candidates"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.grdInvoice)
        Me.GroupControl1.Controls.Add(Me.lblTotalInvoice)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(248, 34)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(472, 286)
        Me.GroupControl1.TabIndex = 27
        Me.GroupControl1.Text = "Invoice List"
        '
        'grdInvoice
        '
        Me.grdInvoice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdInvoice.EmbeddedNavigator.Name = ""
        Me.grdInvoice.Location = New System.Drawing.Point(2, 20)
        Me.grdInvoice.MainView = Me.viewInvoice
        Me.grdInvoice.Name = "grdInvoice"
        Me.grdInvoice.Size = New System.Drawing.Size(468, 264)
        Me.grdInvoice.TabIndex = 0
        Me.grdInvoice.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewInvoice})
        '
        'viewInvoice
        '
        Me.viewInvoice.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewInvoice.GridControl = Me.grdInvoice
        Me.viewInvoice.Name = "viewInvoice"
        Me.viewInvoice.OptionsBehavior.Editable = False
        Me.viewInvoice.OptionsCustomization.AllowColumnMoving = False
        Me.viewInvoice.OptionsCustomization.AllowFilter = False
        Me.viewInvoice.OptionsCustomization.AllowSort = False
        Me.viewInvoice.OptionsMenu.EnableColumnMenu = False
        Me.viewInvoice.OptionsMenu.EnableFooterMenu = False
        Me.viewInvoice.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewInvoice.OptionsNavigation.UseTabKey = False
        Me.viewInvoice.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewInvoice.OptionsView.ShowAutoFilterRow = True
        Me.viewInvoice.OptionsView.ShowGroupPanel = False
        '
        'lblTotalInvoice
        '
        Me.lblTotalInvoice.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblTotalInvoice.AutoSize = True
        Me.lblTotalInvoice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalInvoice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTotalInvoice.Location = New System.Drawing.Point(352, 2)
        Me.lblTotalInvoice.Name = "lblTotalInvoice"
        Me.lblTotalInvoice.Size = New System.Drawing.Size(83, 17)
        Me.lblTotalInvoice.TabIndex = 2
        Me.lblTotalInvoice.Text = "Total Invoice:"
        Me.lblTotalInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.grdClients)
        Me.GroupControl3.Controls.Add(Me.PanelControl2)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl3.Location = New System.Drawing.Point(0, 34)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(248, 486)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Client List"
        '
        'grdClients
        '
        Me.grdClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdClients.EmbeddedNavigator.Name = ""
        Me.grdClients.Location = New System.Drawing.Point(2, 20)
        Me.grdClients.MainView = Me.viewClients
        Me.grdClients.Name = "grdClients"
        Me.grdClients.Size = New System.Drawing.Size(244, 432)
        Me.grdClients.TabIndex = 0
        Me.grdClients.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewClients})
        '
        'viewClients
        '
        Me.viewClients.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewClients.GridControl = Me.grdClients
        Me.viewClients.Name = "viewClients"
        Me.viewClients.OptionsBehavior.Editable = False
        Me.viewClients.OptionsCustomization.AllowColumnMoving = False
        Me.viewClients.OptionsCustomization.AllowFilter = False
        Me.viewClients.OptionsCustomization.AllowSort = False
        Me.viewClients.OptionsMenu.EnableColumnMenu = False
        Me.viewClients.OptionsMenu.EnableFooterMenu = False
        Me.viewClients.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewClients.OptionsNavigation.UseTabKey = False
        Me.viewClients.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewClients.OptionsView.ShowAutoFilterRow = True
        Me.viewClients.OptionsView.ShowGroupPanel = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.chkShowAllInvoices)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(2, 452)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(244, 32)
        Me.PanelControl2.TabIndex = 0
        Me.PanelControl2.Text = "PanelControl2"
        '
        'chkShowAllInvoices
        '
        Me.chkShowAllInvoices.Location = New System.Drawing.Point(7, 7)
        Me.chkShowAllInvoices.Name = "chkShowAllInvoices"
        Me.chkShowAllInvoices.Properties.Caption = "Show All Invoices"
        Me.chkShowAllInvoices.Size = New System.Drawing.Size(129, 19)
        Me.chkShowAllInvoices.TabIndex = 0
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.grdInvoice
        Me.PrintableComponentLink1.ImageStream = CType(resources.GetObject("PrintableComponentLink1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.PrintableComponentLink1.PrintingSystem = Me.PrintingSystem1
        '
        'FrmInvoiceList
        '
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmInvoiceList"
        Me.Size = New System.Drawing.Size(720, 520)
        CType(Me.grdCandidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewCandidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.grdInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.grdClients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewClients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.chkShowAllInvoices.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
