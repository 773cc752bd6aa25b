<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMasterEntry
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

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grdMaster As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewMaster As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents cmdAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdReset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barSetdefault As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bar_Import As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblDegLevel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbDegLevel As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmMasterEntry))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.lblDegLevel = New DevExpress.XtraEditors.LabelControl
        Me.cmbDegLevel = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdMaster = New DevExpress.XtraGrid.GridControl
        Me.viewMaster = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.cmdAdd = New DevExpress.XtraBars.BarButtonItem
        Me.cmdEdit = New DevExpress.XtraBars.BarButtonItem
        Me.cmdSave = New DevExpress.XtraBars.BarButtonItem
        Me.cmdDelete = New DevExpress.XtraBars.BarButtonItem
        Me.cmdReset = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint = New DevExpress.XtraBars.BarButtonItem
        Me.barSetdefault = New DevExpress.XtraBars.BarButtonItem
        Me.bar_Import = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDegLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Controls.Add(Me.grdMaster)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 34)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(714, 448)
        Me.PanelControl1.TabIndex = 0
        Me.PanelControl1.Text = "PanelControl1"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.txtName)
        Me.PanelControl2.Controls.Add(Me.lblDegLevel)
        Me.PanelControl2.Controls.Add(Me.cmbDegLevel)
        Me.PanelControl2.Controls.Add(Me.Label1)
        Me.PanelControl2.Location = New System.Drawing.Point(6, 6)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(698, 24)
        Me.PanelControl2.TabIndex = 31
        Me.PanelControl2.Text = "PanelControl2"
        '
        'txtName
        '
        Me.txtName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtName.Location = New System.Drawing.Point(40, 2)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.MaxLength = 70
        Me.txtName.Size = New System.Drawing.Size(384, 20)
        Me.txtName.TabIndex = 0
        '
        'lblDegLevel
        '
        Me.lblDegLevel.Appearance.Options.UseTextOptions = True
        Me.lblDegLevel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDegLevel.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblDegLevel.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblDegLevel.Location = New System.Drawing.Point(424, 2)
        Me.lblDegLevel.Name = "lblDegLevel"
        Me.lblDegLevel.Size = New System.Drawing.Size(96, 20)
        Me.lblDegLevel.TabIndex = 2
        Me.lblDegLevel.Text = "Qualification Level:  "
        Me.lblDegLevel.Visible = False
        '
        'cmbDegLevel
        '
        Me.cmbDegLevel.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmbDegLevel.Location = New System.Drawing.Point(520, 2)
        Me.cmbDegLevel.Name = "cmbDegLevel"
        Me.cmbDegLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDegLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDegLevel.Size = New System.Drawing.Size(176, 20)
        Me.cmbDegLevel.TabIndex = 1
        Me.cmbDegLevel.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdMaster
        '
        Me.grdMaster.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'grdMaster.EmbeddedNavigator
        '
        Me.grdMaster.EmbeddedNavigator.Name = ""
        Me.grdMaster.Location = New System.Drawing.Point(6, 34)
        Me.grdMaster.MainView = Me.viewMaster
        Me.grdMaster.Name = "grdMaster"
        Me.grdMaster.Size = New System.Drawing.Size(702, 406)
        Me.grdMaster.TabIndex = 0
        Me.grdMaster.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewMaster})
        '
        'viewMaster
        '
        Me.viewMaster.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewMaster.GridControl = Me.grdMaster
        Me.viewMaster.Name = "viewMaster"
        Me.viewMaster.OptionsBehavior.Editable = False
        Me.viewMaster.OptionsCustomization.AllowColumnMoving = False
        Me.viewMaster.OptionsCustomization.AllowColumnResizing = False
        Me.viewMaster.OptionsCustomization.AllowFilter = False
        Me.viewMaster.OptionsFilter.AllowColumnMRUFilterList = False
        Me.viewMaster.OptionsFilter.AllowFilterEditor = False
        Me.viewMaster.OptionsFilter.AllowMRUFilterList = False
        Me.viewMaster.OptionsMenu.EnableColumnMenu = False
        Me.viewMaster.OptionsMenu.EnableFooterMenu = False
        Me.viewMaster.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewMaster.OptionsPrint.PrintVertLines = False
        Me.viewMaster.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewMaster.OptionsView.ShowAutoFilterRow = True
        Me.viewMaster.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewMaster.OptionsView.ShowGroupPanel = False
        Me.viewMaster.OptionsView.ShowIndicator = False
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
        Me.BarManager1.Images = Me.ImageCollection1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdAdd, Me.cmdEdit, Me.cmdDelete, Me.cmdPrint, Me.cmdSave, Me.cmdReset, Me.barSetdefault, Me.bar_Import})
        Me.BarManager1.MaxItemId = 8
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 1"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.FloatLocation = New System.Drawing.Point(42, 172)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdAdd, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdEdit, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdReset, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barSetdefault, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.bar_Import, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.MultiLine = True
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
        'cmdEdit
        '
        Me.cmdEdit.Caption = "&Edit"
        Me.cmdEdit.Glyph = CType(resources.GetObject("cmdEdit.Glyph"), System.Drawing.Image)
        Me.cmdEdit.Id = 1
        Me.cmdEdit.ImageIndex = 3
        Me.cmdEdit.Name = "cmdEdit"
        '
        'cmdSave
        '
        Me.cmdSave.Caption = "&Save"
        Me.cmdSave.Glyph = CType(resources.GetObject("cmdSave.Glyph"), System.Drawing.Image)
        Me.cmdSave.Id = 4
        Me.cmdSave.ImageIndex = 5
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdDelete
        '
        Me.cmdDelete.Caption = "&Delete"
        Me.cmdDelete.Glyph = CType(resources.GetObject("cmdDelete.Glyph"), System.Drawing.Image)
        Me.cmdDelete.Id = 2
        Me.cmdDelete.ImageIndex = 4
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdReset
        '
        Me.cmdReset.Caption = "&Refresh"
        Me.cmdReset.Glyph = CType(resources.GetObject("cmdReset.Glyph"), System.Drawing.Image)
        Me.cmdReset.Id = 5
        Me.cmdReset.LargeImageIndex = 0
        Me.cmdReset.Name = "cmdReset"
        '
        'cmdPrint
        '
        Me.cmdPrint.Caption = "&Print"
        Me.cmdPrint.Glyph = CType(resources.GetObject("cmdPrint.Glyph"), System.Drawing.Image)
        Me.cmdPrint.Id = 3
        Me.cmdPrint.ImageIndex = 0
        Me.cmdPrint.Name = "cmdPrint"
        '
        'barSetdefault
        '
        Me.barSetdefault.Caption = "Se&t Default"
        Me.barSetdefault.Glyph = CType(resources.GetObject("barSetdefault.Glyph"), System.Drawing.Image)
        Me.barSetdefault.Id = 6
        Me.barSetdefault.Name = "barSetdefault"
        '
        'bar_Import
        '
        Me.bar_Import.Caption = "&Import"
        Me.bar_Import.Glyph = CType(resources.GetObject("bar_Import.Glyph"), System.Drawing.Image)
        Me.bar_Import.Id = 7
        Me.bar_Import.Name = "bar_Import"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'FrmMasterEntry
        '
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FrmMasterEntry"
        Me.Size = New System.Drawing.Size(714, 482)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDegLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
