<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPositionList
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmPositionList))
        Me.grdPosition = New DevExpress.XtraGrid.GridControl
        Me.viewPosition = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.grdShortlisted = New DevExpress.XtraGrid.GridControl
        Me.viewShortlisted = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PersistentRepository1 = New DevExpress.XtraEditors.Repository.PersistentRepository(Me.components)
        Me.imgc = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.chk = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.grpPrint = New DevExpress.XtraEditors.GroupControl
        Me.Chkcontactdetail = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cmbIntStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmdCancelPreview = New DevExpress.XtraEditors.SimpleButton
        Me.cmdPreview = New DevExpress.XtraEditors.SimpleButton
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.barAdd = New DevExpress.XtraBars.BarButtonItem
        Me.barEdit = New DevExpress.XtraBars.BarButtonItem
        Me.barDelete = New DevExpress.XtraBars.BarButtonItem
        Me.barPrint = New DevExpress.XtraBars.BarButtonItem
        Me.barrefresh = New DevExpress.XtraBars.BarButtonItem
        Me.barMatchCand = New DevExpress.XtraBars.BarButtonItem
        Me.barInter = New DevExpress.XtraBars.BarButtonItem
        Me.bardecision1 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.barDecision = New DevExpress.XtraBars.BarButtonItem
        Me.barInterview = New DevExpress.XtraBars.BarButtonItem
        Me.grpPosition = New DevExpress.XtraEditors.GroupControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.grpShortlisted = New DevExpress.XtraEditors.GroupControl
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.grdPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdShortlisted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewShortlisted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrint.SuspendLayout()
        CType(Me.Chkcontactdetail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIntStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPosition.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.grpShortlisted, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpShortlisted.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPosition
        '
        Me.grdPosition.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdPosition.EmbeddedNavigator
        '
        Me.grdPosition.EmbeddedNavigator.Name = ""
        Me.grdPosition.Location = New System.Drawing.Point(2, 20)
        Me.grdPosition.MainView = Me.viewPosition
        Me.grdPosition.Name = "grdPosition"
        Me.grdPosition.Size = New System.Drawing.Size(930, 448)
        Me.grdPosition.TabIndex = 0
        Me.grdPosition.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPosition})
        '
        'viewPosition
        '
        Me.viewPosition.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.viewPosition.GridControl = Me.grdPosition
        Me.viewPosition.Name = "viewPosition"
        Me.viewPosition.OptionsBehavior.Editable = False
        Me.viewPosition.OptionsCustomization.AllowColumnMoving = False
        Me.viewPosition.OptionsMenu.EnableColumnMenu = False
        Me.viewPosition.OptionsMenu.EnableFooterMenu = False
        Me.viewPosition.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewPosition.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewPosition.OptionsView.ShowAutoFilterRow = True
        Me.viewPosition.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewPosition.OptionsView.ShowGroupPanel = False
        Me.viewPosition.OptionsView.ShowIndicator = False
        '
        'grdShortlisted
        '
        Me.grdShortlisted.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdShortlisted.EmbeddedNavigator
        '
        Me.grdShortlisted.EmbeddedNavigator.Name = ""
        Me.grdShortlisted.Location = New System.Drawing.Point(0, 0)
        Me.grdShortlisted.MainView = Me.viewShortlisted
        Me.grdShortlisted.Name = "grdShortlisted"
        Me.grdShortlisted.Size = New System.Drawing.Size(921, 150)
        Me.grdShortlisted.TabIndex = 1
        Me.grdShortlisted.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewShortlisted})
        '
        'viewShortlisted
        '
        Me.viewShortlisted.GridControl = Me.grdShortlisted
        Me.viewShortlisted.Name = "viewShortlisted"
        Me.viewShortlisted.OptionsMenu.EnableColumnMenu = False
        Me.viewShortlisted.OptionsMenu.EnableFooterMenu = False
        Me.viewShortlisted.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewShortlisted.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewShortlisted.OptionsView.ShowAutoFilterRow = True
        Me.viewShortlisted.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewShortlisted.OptionsView.ShowGroupPanel = False
        Me.viewShortlisted.OptionsView.ShowIndicator = False
        '
        'PersistentRepository1
        '
        Me.PersistentRepository1.Items.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.imgc, Me.chk})
        '
        'imgc
        '
        Me.imgc.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.imgc.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 1, 0)})
        Me.imgc.Name = "imgc"
        '
        'chk
        '
        Me.chk.Name = "chk"
        Me.chk.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'grpPrint
        '
        Me.grpPrint.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpPrint.AppearanceCaption.Options.UseFont = True
        Me.grpPrint.Controls.Add(Me.Chkcontactdetail)
        Me.grpPrint.Controls.Add(Me.LabelControl1)
        Me.grpPrint.Controls.Add(Me.cmbIntStatus)
        Me.grpPrint.Controls.Add(Me.cmdCancelPreview)
        Me.grpPrint.Controls.Add(Me.cmdPreview)
        Me.grpPrint.Location = New System.Drawing.Point(240, 184)
        Me.grpPrint.Name = "grpPrint"
        Me.grpPrint.Size = New System.Drawing.Size(312, 112)
        Me.grpPrint.TabIndex = 32
        Me.grpPrint.Text = "Print Options"
        Me.grpPrint.Visible = False
        '
        'Chkcontactdetail
        '
        Me.Chkcontactdetail.Location = New System.Drawing.Point(105, 56)
        Me.Chkcontactdetail.Name = "Chkcontactdetail"
        Me.Chkcontactdetail.Properties.Caption = "Include Candidate's Contact Details"
        Me.Chkcontactdetail.Size = New System.Drawing.Size(192, 19)
        Me.Chkcontactdetail.TabIndex = 33
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(15, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl1.TabIndex = 32
        Me.LabelControl1.Text = "Interview Status:"
        '
        'cmbIntStatus
        '
        Me.cmbIntStatus.Location = New System.Drawing.Point(108, 30)
        Me.cmbIntStatus.Name = "cmbIntStatus"
        Me.cmbIntStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbIntStatus.Properties.Items.AddRange(New Object() {"All Candidates", "Short Listed (1st Interview)", "Decision Pending (1st Interview)", "Not Appeared (1st Interview)", "Short Listed (2nd Interview)", "Decision Pending (2nd Interview)", "Not Appeared (2nd Interview)", "Short Listed (3rd Interview)", "Decision Pending (3rd Interview)", "Not Appeared (3rd Interview)", "Short Listed (Final Interview)", "Decision Pending (Final Interview)", "Not Appeared (Final Interview)", "Selected", "Placed", "Rejected"})
        Me.cmbIntStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbIntStatus.Size = New System.Drawing.Size(192, 20)
        Me.cmbIntStatus.TabIndex = 31
        '
        'cmdCancelPreview
        '
        Me.cmdCancelPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelPreview.ImageIndex = 3
        Me.cmdCancelPreview.Location = New System.Drawing.Point(240, 82)
        Me.cmdCancelPreview.Name = "cmdCancelPreview"
        Me.cmdCancelPreview.Size = New System.Drawing.Size(60, 25)
        Me.cmdCancelPreview.TabIndex = 30
        Me.cmdCancelPreview.Text = "&Cancel"
        '
        'cmdPreview
        '
        Me.cmdPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPreview.ImageIndex = 3
        Me.cmdPreview.Location = New System.Drawing.Point(176, 82)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(60, 25)
        Me.cmdPreview.TabIndex = 29
        Me.cmdPreview.Text = "&Preview"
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
        Me.BarManager1.Images = Me.ImageCollection2
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barAdd, Me.barEdit, Me.barDelete, Me.barPrint, Me.barMatchCand, Me.barInter, Me.BarStaticItem1, Me.BarButtonItem1, Me.BarStaticItem2, Me.barDecision, Me.bardecision1, Me.barrefresh})
        Me.BarManager1.MaxItemId = 17
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 1"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.FloatLocation = New System.Drawing.Point(627, 117)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barAdd, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barEdit, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barrefresh, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barMatchCand, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barInter, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.bardecision1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Custom 1"
        '
        'barAdd
        '
        Me.barAdd.Caption = "&Add"
        Me.barAdd.Glyph = CType(resources.GetObject("barAdd.Glyph"), System.Drawing.Image)
        Me.barAdd.Id = 0
        Me.barAdd.Name = "barAdd"
        '
        'barEdit
        '
        Me.barEdit.Caption = "&Edit"
        Me.barEdit.Glyph = CType(resources.GetObject("barEdit.Glyph"), System.Drawing.Image)
        Me.barEdit.Id = 10
        Me.barEdit.Name = "barEdit"
        '
        'barDelete
        '
        Me.barDelete.Caption = "&Delete"
        Me.barDelete.Glyph = CType(resources.GetObject("barDelete.Glyph"), System.Drawing.Image)
        Me.barDelete.Id = 2
        Me.barDelete.Name = "barDelete"
        '
        'barPrint
        '
        Me.barPrint.Caption = "&Print"
        Me.barPrint.Glyph = CType(resources.GetObject("barPrint.Glyph"), System.Drawing.Image)
        Me.barPrint.Id = 3
        Me.barPrint.Name = "barPrint"
        '
        'barrefresh
        '
        Me.barrefresh.Caption = "&Refresh"
        Me.barrefresh.Glyph = CType(resources.GetObject("barrefresh.Glyph"), System.Drawing.Image)
        Me.barrefresh.Id = 16
        Me.barrefresh.Name = "barrefresh"
        '
        'barMatchCand
        '
        Me.barMatchCand.Caption = "Ma&tch Candidates"
        Me.barMatchCand.Glyph = CType(resources.GetObject("barMatchCand.Glyph"), System.Drawing.Image)
        Me.barMatchCand.Id = 4
        Me.barMatchCand.Name = "barMatchCand"
        '
        'barInter
        '
        Me.barInter.Caption = "Interview &Schedule"
        Me.barInter.Glyph = CType(resources.GetObject("barInter.Glyph"), System.Drawing.Image)
        Me.barInter.Id = 9
        Me.barInter.Name = "barInter"
        '
        'bardecision1
        '
        Me.bardecision1.Caption = "Interview Decision"
        Me.bardecision1.Glyph = CType(resources.GetObject("bardecision1.Glyph"), System.Drawing.Image)
        Me.bardecision1.Id = 15
        Me.bardecision1.Name = "bardecision1"
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Remove"
        Me.BarStaticItem1.Id = 11
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 12
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "&Remove"
        Me.BarStaticItem2.Glyph = CType(resources.GetObject("BarStaticItem2.Glyph"), System.Drawing.Image)
        Me.BarStaticItem2.Id = 13
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barDecision
        '
        Me.barDecision.Caption = "Interview Decision"
        Me.barDecision.Glyph = CType(resources.GetObject("barDecision.Glyph"), System.Drawing.Image)
        Me.barDecision.Id = 14
        Me.barDecision.Name = "barDecision"
        '
        'barInterview
        '
        Me.barInterview.Caption = "&Interview Schedule"
        Me.barInterview.Id = 6
        Me.barInterview.ImageIndex = 7
        Me.barInterview.Name = "barInterview"
        '
        'grpPosition
        '
        Me.grpPosition.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPosition.AppearanceCaption.Options.UseFont = True
        Me.grpPosition.Controls.Add(Me.grdPosition)
        Me.grpPosition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpPosition.Location = New System.Drawing.Point(0, 34)
        Me.grpPosition.Name = "grpPosition"
        Me.grpPosition.Size = New System.Drawing.Size(934, 470)
        Me.grpPosition.TabIndex = 34
        Me.grpPosition.Text = "Vacancy List"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(930, 180)
        Me.XtraTabControl1.TabIndex = 3
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabPage1.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage1.Controls.Add(Me.grdShortlisted)
        Me.XtraTabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(921, 150)
        Me.XtraTabPage1.Tag = "Shortlist"
        Me.XtraTabPage1.Text = "Short Listed Candidates"
        '
        'grpShortlisted
        '
        Me.grpShortlisted.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpShortlisted.AppearanceCaption.Options.UseFont = True
        Me.grpShortlisted.Controls.Add(Me.XtraTabControl1)
        Me.grpShortlisted.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpShortlisted.Location = New System.Drawing.Point(0, 504)
        Me.grpShortlisted.Name = "grpShortlisted"
        Me.grpShortlisted.ShowCaption = False
        Me.grpShortlisted.Size = New System.Drawing.Size(934, 184)
        Me.grpShortlisted.TabIndex = 33
        Me.grpShortlisted.Text = "Short Listed Candidates"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem2)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'FrmPositionList
        '
        Me.Controls.Add(Me.grpPrint)
        Me.Controls.Add(Me.grpPosition)
        Me.Controls.Add(Me.grpShortlisted)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FrmPositionList"
        Me.Size = New System.Drawing.Size(934, 688)
        CType(Me.grdPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdShortlisted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewShortlisted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrint.ResumeLayout(False)
        CType(Me.Chkcontactdetail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIntStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPosition.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.grpShortlisted, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpShortlisted.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdPosition As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewPosition As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdShortlisted As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewShortlisted As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PersistentRepository1 As DevExpress.XtraEditors.Repository.PersistentRepository
    Friend WithEvents imgc As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents grpPrint As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdCancelPreview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPreview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barInterview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barMatchCand As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents barInter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents grpPosition As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chk As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents barEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grpShortlisted As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbIntStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents barDecision As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bardecision1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barrefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Chkcontactdetail As DevExpress.XtraEditors.CheckEdit
End Class
