Imports DevExpress.XtraGrid.Views
Partial Class FrmCandidateList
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
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grdHistory As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewHistory As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RTFText As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblResumeMsg As System.Windows.Forms.Label
    Friend WithEvents grdCand As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewCand As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents vgrdUser As DevExpress.XtraVerticalGrid.VGridControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents cmdAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdOpenResume As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtAdd As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents txtState As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtName As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtExpYear As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtStatus As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtAddress As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtCity As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtCountry As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtHPhone As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtOPhone As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtMobile As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtRateSal As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtResumePath As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtEmail As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents cmdReset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtExpSal As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdEducation As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewEducation As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdExperience As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewExperience As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents viewLevel As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents stdhl As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents mailhl As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents bar_Import As DevExpress.XtraBars.BarButtonItem
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmCandidateList))
        Me.viewLevel = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.grdHistory = New DevExpress.XtraGrid.GridControl
        Me.viewHistory = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.lblTotal = New System.Windows.Forms.Label
        Me.grdCand = New DevExpress.XtraGrid.GridControl
        Me.viewCand = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.stdhl = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.vgrdUser = New DevExpress.XtraVerticalGrid.VGridControl
        Me.txtAdd = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.mailhl = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.txtName = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtAddress = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtCity = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtState = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtCountry = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtExpYear = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtHPhone = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtOPhone = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtMobile = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtEmail = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtStatus = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtResumePath = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtExpSal = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtRateSal = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.grdEducation = New DevExpress.XtraGrid.GridControl
        Me.viewEducation = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.grdExperience = New DevExpress.XtraGrid.GridControl
        Me.viewExperience = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.RTFText = New System.Windows.Forms.RichTextBox
        Me.lblResumeMsg = New System.Windows.Forms.Label
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.cmdAdd = New DevExpress.XtraBars.BarButtonItem
        Me.cmdEdit = New DevExpress.XtraBars.BarButtonItem
        Me.cmdDelete = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint = New DevExpress.XtraBars.BarButtonItem
        Me.cmdReset = New DevExpress.XtraBars.BarButtonItem
        Me.cmdOpenResume = New DevExpress.XtraBars.BarButtonItem
        Me.bar_Import = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.cmdExport = New DevExpress.XtraBars.BarButtonItem
        CType(Me.viewLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewCand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stdhl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.vgrdUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mailhl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.grdEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.grdExperience, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewExperience, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'viewLevel
        '
        Me.viewLevel.GridControl = Me.grdHistory
        Me.viewLevel.Name = "viewLevel"
        Me.viewLevel.OptionsBehavior.Editable = False
        Me.viewLevel.OptionsView.AutoCalcPreviewLineCount = True
        Me.viewLevel.OptionsView.ShowGroupPanel = False
        Me.viewLevel.OptionsView.ShowPreview = True
        Me.viewLevel.PreviewIndent = 35
        '
        'grdHistory
        '
        Me.grdHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdHistory.EmbeddedNavigator.Name = ""
        GridLevelNode1.LevelTemplate = Me.viewLevel
        GridLevelNode1.RelationName = "levHistory"
        Me.grdHistory.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grdHistory.Location = New System.Drawing.Point(0, 0)
        Me.grdHistory.MainView = Me.viewHistory
        Me.grdHistory.Name = "grdHistory"
        Me.grdHistory.Size = New System.Drawing.Size(643, 154)
        Me.grdHistory.TabIndex = 0
        Me.grdHistory.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewHistory, Me.viewLevel})
        '
        'viewHistory
        '
        Me.viewHistory.Appearance.Preview.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.viewHistory.Appearance.Preview.Options.UseBackColor = True
        Me.viewHistory.GridControl = Me.grdHistory
        Me.viewHistory.Name = "viewHistory"
        Me.viewHistory.OptionsBehavior.Editable = False
        Me.viewHistory.OptionsDetail.ShowDetailTabs = False
        Me.viewHistory.OptionsFilter.AllowColumnMRUFilterList = False
        Me.viewHistory.OptionsFilter.AllowFilterEditor = False
        Me.viewHistory.OptionsFilter.AllowMRUFilterList = False
        Me.viewHistory.OptionsMenu.EnableColumnMenu = False
        Me.viewHistory.OptionsMenu.EnableFooterMenu = False
        Me.viewHistory.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewHistory.OptionsView.ShowChildrenInGroupPanel = True
        Me.viewHistory.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewHistory.OptionsView.ShowGroupPanel = False
        Me.viewHistory.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "Code"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 120
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Candidate Name"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 276
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(534, 3)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(104, 17)
        Me.lblTotal.TabIndex = 2
        Me.lblTotal.Text = "Total Candidates:"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdCand
        '
        Me.grdCand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCand.EmbeddedNavigator.Name = ""
        Me.grdCand.Location = New System.Drawing.Point(2, 20)
        Me.grdCand.MainView = Me.viewCand
        Me.grdCand.Name = "grdCand"
        Me.grdCand.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.stdhl})
        Me.grdCand.Size = New System.Drawing.Size(648, 354)
        Me.grdCand.TabIndex = 5
        Me.grdCand.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewCand})
        '
        'viewCand
        '
        Me.viewCand.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewCand.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewCand.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.viewCand.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.viewCand.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.viewCand.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewCand.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.viewCand.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewCand.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewCand.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.viewCand.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.viewCand.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.viewCand.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.viewCand.Appearance.Empty.Options.UseBackColor = True
        Me.viewCand.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.EvenRow.Options.UseBackColor = True
        Me.viewCand.Appearance.EvenRow.Options.UseForeColor = True
        Me.viewCand.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewCand.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewCand.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.viewCand.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.viewCand.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.viewCand.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewCand.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.viewCand.Appearance.FilterPanel.Options.UseBackColor = True
        Me.viewCand.Appearance.FilterPanel.Options.UseForeColor = True
        Me.viewCand.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.viewCand.Appearance.FixedLine.Options.UseBackColor = True
        Me.viewCand.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.viewCand.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.FocusedCell.Options.UseBackColor = True
        Me.viewCand.Appearance.FocusedCell.Options.UseForeColor = True
        Me.viewCand.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewCand.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.viewCand.Appearance.FocusedRow.Options.UseBackColor = True
        Me.viewCand.Appearance.FocusedRow.Options.UseForeColor = True
        Me.viewCand.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewCand.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewCand.Appearance.FooterPanel.Options.UseBackColor = True
        Me.viewCand.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.viewCand.Appearance.FooterPanel.Options.UseForeColor = True
        Me.viewCand.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewCand.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewCand.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.GroupButton.Options.UseBackColor = True
        Me.viewCand.Appearance.GroupButton.Options.UseBorderColor = True
        Me.viewCand.Appearance.GroupButton.Options.UseForeColor = True
        Me.viewCand.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewCand.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewCand.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewCand.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.GroupFooter.Options.UseBackColor = True
        Me.viewCand.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.viewCand.Appearance.GroupFooter.Options.UseFont = True
        Me.viewCand.Appearance.GroupFooter.Options.UseForeColor = True
        Me.viewCand.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewCand.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.GroupPanel.Options.UseBackColor = True
        Me.viewCand.Appearance.GroupPanel.Options.UseForeColor = True
        Me.viewCand.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewCand.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewCand.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewCand.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.GroupRow.Options.UseBackColor = True
        Me.viewCand.Appearance.GroupRow.Options.UseBorderColor = True
        Me.viewCand.Appearance.GroupRow.Options.UseFont = True
        Me.viewCand.Appearance.GroupRow.Options.UseForeColor = True
        Me.viewCand.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewCand.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewCand.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewCand.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.viewCand.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.viewCand.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.viewCand.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.viewCand.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewCand.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.viewCand.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.viewCand.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.viewCand.Appearance.HorzLine.Options.UseBackColor = True
        Me.viewCand.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.viewCand.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewCand.Appearance.Preview.Options.UseBackColor = True
        Me.viewCand.Appearance.Preview.Options.UseForeColor = True
        Me.viewCand.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.viewCand.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.viewCand.Appearance.Row.Options.UseBackColor = True
        Me.viewCand.Appearance.Row.Options.UseForeColor = True
        Me.viewCand.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.viewCand.Appearance.RowSeparator.Options.UseBackColor = True
        Me.viewCand.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.viewCand.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.viewCand.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewCand.Appearance.SelectedRow.Options.UseForeColor = True
        Me.viewCand.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.viewCand.Appearance.TopNewRow.Options.UseBackColor = True
        Me.viewCand.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.viewCand.Appearance.VertLine.Options.UseBackColor = True
        Me.viewCand.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewCand.GridControl = Me.grdCand
        Me.viewCand.Name = "viewCand"
        Me.viewCand.OptionsBehavior.Editable = False
        Me.viewCand.OptionsCustomization.AllowColumnMoving = False
        Me.viewCand.OptionsMenu.EnableColumnMenu = False
        Me.viewCand.OptionsMenu.EnableFooterMenu = False
        Me.viewCand.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewCand.OptionsView.EnableAppearanceEvenRow = True
        Me.viewCand.OptionsView.ShowAutoFilterRow = True
        Me.viewCand.OptionsView.ShowGroupPanel = False
        '
        'stdhl
        '
        Me.stdhl.AutoHeight = False
        Me.stdhl.Name = "stdhl"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 410)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControl1.Size = New System.Drawing.Size(652, 184)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage1})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.vgrdUser)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(643, 154)
        Me.XtraTabPage2.Text = "Candidate Information"
        '
        'vgrdUser
        '
        Me.vgrdUser.Appearance.BandBorder.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.BandBorder.Options.UseForeColor = True
        Me.vgrdUser.Appearance.Category.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.vgrdUser.Appearance.Category.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.vgrdUser.Appearance.Category.BorderColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.vgrdUser.Appearance.Category.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.vgrdUser.Appearance.Category.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.Category.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.vgrdUser.Appearance.Category.Options.UseBackColor = True
        Me.vgrdUser.Appearance.Category.Options.UseBorderColor = True
        Me.vgrdUser.Appearance.Category.Options.UseFont = True
        Me.vgrdUser.Appearance.Category.Options.UseForeColor = True
        Me.vgrdUser.Appearance.CategoryExpandButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.vgrdUser.Appearance.CategoryExpandButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.vgrdUser.Appearance.CategoryExpandButton.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.CategoryExpandButton.Options.UseBackColor = True
        Me.vgrdUser.Appearance.CategoryExpandButton.Options.UseBorderColor = True
        Me.vgrdUser.Appearance.CategoryExpandButton.Options.UseForeColor = True
        Me.vgrdUser.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.vgrdUser.Appearance.Empty.Options.UseBackColor = True
        Me.vgrdUser.Appearance.ExpandButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.vgrdUser.Appearance.ExpandButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.vgrdUser.Appearance.ExpandButton.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.ExpandButton.Options.UseBackColor = True
        Me.vgrdUser.Appearance.ExpandButton.Options.UseBorderColor = True
        Me.vgrdUser.Appearance.ExpandButton.Options.UseForeColor = True
        Me.vgrdUser.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.vgrdUser.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.FocusedCell.Options.UseBackColor = True
        Me.vgrdUser.Appearance.FocusedCell.Options.UseForeColor = True
        Me.vgrdUser.Appearance.FocusedRecord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.vgrdUser.Appearance.FocusedRecord.Options.UseBackColor = True
        Me.vgrdUser.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.vgrdUser.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.vgrdUser.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.vgrdUser.Appearance.FocusedRow.Options.UseBackColor = True
        Me.vgrdUser.Appearance.FocusedRow.Options.UseFont = True
        Me.vgrdUser.Appearance.FocusedRow.Options.UseForeColor = True
        Me.vgrdUser.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.vgrdUser.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.vgrdUser.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.vgrdUser.Appearance.HideSelectionRow.Options.UseFont = True
        Me.vgrdUser.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.vgrdUser.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.vgrdUser.Appearance.HorzLine.Options.UseBackColor = True
        Me.vgrdUser.Appearance.ReadOnlyRecordValue.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.ReadOnlyRecordValue.Options.UseForeColor = True
        Me.vgrdUser.Appearance.ReadOnlyRow.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.ReadOnlyRow.Options.UseForeColor = True
        Me.vgrdUser.Appearance.ReadOnlyRow.Options.UseTextOptions = True
        Me.vgrdUser.Appearance.ReadOnlyRow.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.vgrdUser.Appearance.RecordValue.BackColor = System.Drawing.Color.White
        Me.vgrdUser.Appearance.RecordValue.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.RecordValue.Options.UseBackColor = True
        Me.vgrdUser.Appearance.RecordValue.Options.UseForeColor = True
        Me.vgrdUser.Appearance.RowHeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.vgrdUser.Appearance.RowHeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.vgrdUser.Appearance.RowHeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.vgrdUser.Appearance.RowHeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.RowHeaderPanel.Options.UseBackColor = True
        Me.vgrdUser.Appearance.RowHeaderPanel.Options.UseBorderColor = True
        Me.vgrdUser.Appearance.RowHeaderPanel.Options.UseFont = True
        Me.vgrdUser.Appearance.RowHeaderPanel.Options.UseForeColor = True
        Me.vgrdUser.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.vgrdUser.Appearance.VertLine.Options.UseBackColor = True
        Me.vgrdUser.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.vgrdUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vgrdUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vgrdUser.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.BandsView
        Me.vgrdUser.Location = New System.Drawing.Point(0, 0)
        Me.vgrdUser.Name = "vgrdUser"
        Me.vgrdUser.OptionsBehavior.ResizeHeaderPanel = False
        Me.vgrdUser.OptionsBehavior.ResizeRowHeaders = False
        Me.vgrdUser.OptionsBehavior.ResizeRowValues = False
        Me.vgrdUser.OptionsView.AutoScaleBands = True
        Me.vgrdUser.OptionsView.ScaleRowHeaderPanel = True
        Me.vgrdUser.RecordWidth = 258
        Me.vgrdUser.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.txtAdd, Me.mailhl})
        Me.vgrdUser.RowHeaderWidth = 125
        Me.vgrdUser.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.txtName, Me.txtAddress, Me.txtCity, Me.txtState, Me.txtCountry, Me.txtExpYear, Me.txtHPhone, Me.txtOPhone, Me.txtMobile, Me.txtEmail, Me.txtStatus, Me.txtResumePath, Me.txtExpSal, Me.txtRateSal})
        Me.vgrdUser.ScrollVisibility = DevExpress.XtraVerticalGrid.ScrollVisibility.Both
        Me.vgrdUser.Size = New System.Drawing.Size(643, 154)
        Me.vgrdUser.TabIndex = 4
        '
        'txtAdd
        '
        Me.txtAdd.Name = "txtAdd"
        '
        'mailhl
        '
        Me.mailhl.AutoHeight = False
        Me.mailhl.Name = "mailhl"
        '
        'txtName
        '
        Me.txtName.Height = 20
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Caption = "Name"
        Me.txtName.Properties.ReadOnly = True
        '
        'txtAddress
        '
        Me.txtAddress.Appearance.Options.UseTextOptions = True
        Me.txtAddress.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtAddress.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.txtAddress.Height = 45
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Caption = "Address"
        Me.txtAddress.Properties.Format.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtAddress.Properties.ReadOnly = True
        Me.txtAddress.Properties.RowEdit = Me.txtAdd
        Me.txtAddress.Properties.Value = "<Null>"
        '
        'txtCity
        '
        Me.txtCity.Height = 20
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Properties.Caption = "City"
        Me.txtCity.Properties.ReadOnly = True
        '
        'txtState
        '
        Me.txtState.Height = 20
        Me.txtState.Name = "txtState"
        Me.txtState.Properties.Caption = "State/County"
        Me.txtState.Properties.ReadOnly = True
        '
        'txtCountry
        '
        Me.txtCountry.Height = 20
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Properties.Caption = "Country"
        Me.txtCountry.Properties.ReadOnly = True
        '
        'txtExpYear
        '
        Me.txtExpYear.Height = 20
        Me.txtExpYear.Name = "txtExpYear"
        Me.txtExpYear.Properties.Caption = "Total Experience"
        Me.txtExpYear.Properties.ReadOnly = True
        '
        'txtHPhone
        '
        Me.txtHPhone.Height = 20
        Me.txtHPhone.Name = "txtHPhone"
        Me.txtHPhone.Properties.Caption = "Home Phone"
        Me.txtHPhone.Properties.ReadOnly = True
        '
        'txtOPhone
        '
        Me.txtOPhone.Height = 22
        Me.txtOPhone.Name = "txtOPhone"
        Me.txtOPhone.Properties.Caption = "Office Phone"
        Me.txtOPhone.Properties.ReadOnly = True
        '
        'txtMobile
        '
        Me.txtMobile.Height = 22
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.Caption = "Mobile"
        Me.txtMobile.Properties.ReadOnly = True
        '
        'txtEmail
        '
        Me.txtEmail.Height = 20
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Caption = "Email"
        Me.txtEmail.Properties.ReadOnly = True
        Me.txtEmail.Properties.RowEdit = Me.mailhl
        '
        'txtStatus
        '
        Me.txtStatus.Appearance.Options.UseTextOptions = True
        Me.txtStatus.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtStatus.Height = 20
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Properties.Caption = "Position Level"
        Me.txtStatus.Properties.ReadOnly = True
        '
        'txtResumePath
        '
        Me.txtResumePath.Height = 20
        Me.txtResumePath.Name = "txtResumePath"
        Me.txtResumePath.Properties.Caption = "Resume File"
        Me.txtResumePath.Properties.ReadOnly = True
        Me.txtResumePath.Visible = False
        '
        'txtExpSal
        '
        Me.txtExpSal.Appearance.Options.UseTextOptions = True
        Me.txtExpSal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtExpSal.Height = 20
        Me.txtExpSal.Name = "txtExpSal"
        Me.txtExpSal.Properties.Caption = "Expected Rate/Salary"
        Me.txtExpSal.Properties.ReadOnly = True
        '
        'txtRateSal
        '
        Me.txtRateSal.Appearance.Options.UseTextOptions = True
        Me.txtRateSal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtRateSal.Height = 20
        Me.txtRateSal.Name = "txtRateSal"
        Me.txtRateSal.Properties.Caption = "Current Rate/Salary"
        Me.txtRateSal.Properties.ReadOnly = True
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.grdHistory)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(643, 154)
        Me.XtraTabPage3.Text = "Candidate Process History"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.grdEducation)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(643, 154)
        Me.XtraTabPage4.Text = "Education Details"
        '
        'grdEducation
        '
        Me.grdEducation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdEducation.EmbeddedNavigator.Name = ""
        Me.grdEducation.Location = New System.Drawing.Point(0, 0)
        Me.grdEducation.MainView = Me.viewEducation
        Me.grdEducation.Name = "grdEducation"
        Me.grdEducation.Size = New System.Drawing.Size(643, 154)
        Me.grdEducation.TabIndex = 1
        Me.grdEducation.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewEducation})
        '
        'viewEducation
        '
        Me.viewEducation.GridControl = Me.grdEducation
        Me.viewEducation.Name = "viewEducation"
        Me.viewEducation.OptionsBehavior.Editable = False
        Me.viewEducation.OptionsMenu.EnableColumnMenu = False
        Me.viewEducation.OptionsMenu.EnableFooterMenu = False
        Me.viewEducation.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewEducation.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewEducation.OptionsView.ShowGroupPanel = False
        Me.viewEducation.OptionsView.ShowIndicator = False
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.grdExperience)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(643, 154)
        Me.XtraTabPage5.Text = "Experience Details"
        '
        'grdExperience
        '
        Me.grdExperience.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdExperience.EmbeddedNavigator.Name = ""
        Me.grdExperience.Location = New System.Drawing.Point(0, 0)
        Me.grdExperience.MainView = Me.viewExperience
        Me.grdExperience.Name = "grdExperience"
        Me.grdExperience.Size = New System.Drawing.Size(643, 154)
        Me.grdExperience.TabIndex = 1
        Me.grdExperience.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewExperience})
        '
        'viewExperience
        '
        Me.viewExperience.GridControl = Me.grdExperience
        Me.viewExperience.Name = "viewExperience"
        Me.viewExperience.OptionsBehavior.Editable = False
        Me.viewExperience.OptionsMenu.EnableColumnMenu = False
        Me.viewExperience.OptionsMenu.EnableFooterMenu = False
        Me.viewExperience.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewExperience.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewExperience.OptionsView.ShowGroupPanel = False
        Me.viewExperience.OptionsView.ShowIndicator = False
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(643, 154)
        Me.XtraTabPage1.Text = "Resume"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.RTFText)
        Me.PanelControl1.Controls.Add(Me.lblResumeMsg)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.PanelControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(643, 154)
        Me.PanelControl1.TabIndex = 2
        Me.PanelControl1.Text = "PanelControl1"
        '
        'RTFText
        '
        Me.RTFText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RTFText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RTFText.Location = New System.Drawing.Point(134, 18)
        Me.RTFText.Name = "RTFText"
        Me.RTFText.ReadOnly = True
        Me.RTFText.Size = New System.Drawing.Size(800, 122)
        Me.RTFText.TabIndex = 1
        Me.RTFText.Text = "RTF"
        Me.RTFText.Visible = False
        '
        'lblResumeMsg
        '
        Me.lblResumeMsg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResumeMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResumeMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblResumeMsg.Location = New System.Drawing.Point(14, 10)
        Me.lblResumeMsg.Name = "lblResumeMsg"
        Me.lblResumeMsg.Size = New System.Drawing.Size(622, 135)
        Me.lblResumeMsg.TabIndex = 2
        Me.lblResumeMsg.Text = "Resume not available"
        Me.lblResumeMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.grdCand)
        Me.GroupControl1.Controls.Add(Me.lblTotal)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 34)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(652, 376)
        Me.GroupControl1.TabIndex = 26
        Me.GroupControl1.Text = "Candidate List"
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdAdd, Me.cmdEdit, Me.cmdDelete, Me.cmdPrint, Me.cmdOpenResume, Me.cmdExport, Me.cmdReset, Me.bar_Import})
        Me.BarManager1.MaxItemId = 8
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 1"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.FloatLocation = New System.Drawing.Point(411, 244)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdAdd, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdEdit, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdReset, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdOpenResume, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.bar_Import, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        'cmdEdit
        '
        Me.cmdEdit.Caption = "&Edit"
        Me.cmdEdit.Glyph = CType(resources.GetObject("cmdEdit.Glyph"), System.Drawing.Image)
        Me.cmdEdit.Id = 1
        Me.cmdEdit.Name = "cmdEdit"
        '
        'cmdDelete
        '
        Me.cmdDelete.Caption = "&Delete"
        Me.cmdDelete.Glyph = CType(resources.GetObject("cmdDelete.Glyph"), System.Drawing.Image)
        Me.cmdDelete.Id = 2
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdPrint
        '
        Me.cmdPrint.Caption = "&Print"
        Me.cmdPrint.Glyph = CType(resources.GetObject("cmdPrint.Glyph"), System.Drawing.Image)
        Me.cmdPrint.Id = 3
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdReset
        '
        Me.cmdReset.Caption = "&Refresh   "
        Me.cmdReset.Glyph = CType(resources.GetObject("cmdReset.Glyph"), System.Drawing.Image)
        Me.cmdReset.Id = 6
        Me.cmdReset.Name = "cmdReset"
        '
        'cmdOpenResume
        '
        Me.cmdOpenResume.Caption = "Open Resume"
        Me.cmdOpenResume.Glyph = CType(resources.GetObject("cmdOpenResume.Glyph"), System.Drawing.Image)
        Me.cmdOpenResume.Id = 4
        Me.cmdOpenResume.ImageIndex = 5
        Me.cmdOpenResume.Name = "cmdOpenResume"
        '
        'bar_Import
        '
        Me.bar_Import.Caption = "Import Resume"
        Me.bar_Import.Glyph = CType(resources.GetObject("bar_Import.Glyph"), System.Drawing.Image)
        Me.bar_Import.Id = 7
        Me.bar_Import.Name = "bar_Import"
        '
        'cmdExport
        '
        Me.cmdExport.Caption = "Export List"
        Me.cmdExport.Id = 5
        Me.cmdExport.ImageIndex = 5
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'FrmCandidateList
        '
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmCandidateList"
        Me.Size = New System.Drawing.Size(652, 594)
        CType(Me.viewLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewCand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stdhl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.vgrdUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mailhl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.grdEducation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewEducation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.grdExperience, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewExperience, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
