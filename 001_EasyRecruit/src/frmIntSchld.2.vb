Partial Public Class frmIntSchld
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmIntSchld))
        Me.grdDetails = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.grdInterviewSch = New DevExpress.XtraGrid.GridControl
        Me.gvInterviewSch = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtFilledPos = New DevExpress.XtraEditors.TextEdit
        Me.txtNoOfPos = New DevExpress.XtraEditors.TextEdit
        Me.txtPosTitle = New DevExpress.XtraEditors.TextEdit
        Me.txtCompanyName = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_ContPer = New DevExpress.XtraEditors.TextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.ChlSelectall = New DevExpress.XtraEditors.CheckEdit
        Me.grdCandidate = New DevExpress.XtraGrid.GridControl
        Me.gvCandidate = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Rescheck1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton
        Me.cmdMoveto = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.PersistentRepository1 = New DevExpress.XtraEditors.Repository.PersistentRepository(Me.components)
        Me.ResImage = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.ResCheck = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.tbInformation = New DevExpress.XtraTab.XtraTabControl
        Me.tbIntSchedule = New DevExpress.XtraTab.XtraTabPage
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.movebar1 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar11 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar61 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar2 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar21 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar62 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar7 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar71 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar64 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar3 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar31 = New DevExpress.XtraBars.BarButtonItem
        Me.movebar63 = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem
        Me.PnlInt = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.PIntRG2 = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.PIntRG1 = New DevExpress.XtraEditors.RadioGroup
        Me.PnlDec = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.PDecRG2 = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.PDecRG1 = New DevExpress.XtraEditors.RadioGroup
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.cmdSwitch = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdInterviewSch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvInterviewSch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtFilledPos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoOfPos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPosTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_ContPer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ChlSelectall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCandidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCandidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rescheck1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.ResImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbInformation.SuspendLayout()
        Me.tbIntSchedule.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PnlInt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlInt.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.PIntRG2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.PIntRG1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PnlDec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDec.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.PDecRG2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.PDecRG1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdDetails
        '
        Me.grdDetails.GridControl = Me.grdInterviewSch
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OptionsDetail.ShowDetailTabs = False
        Me.grdDetails.OptionsFilter.AllowColumnMRUFilterList = False
        Me.grdDetails.OptionsFilter.AllowFilterEditor = False
        Me.grdDetails.OptionsFilter.AllowMRUFilterList = False
        '
        'grdInterviewSch
        '
        Me.grdInterviewSch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdInterviewSch.EmbeddedNavigator.Name = ""
        GridLevelNode1.LevelTemplate = Me.grdDetails
        GridLevelNode1.RelationName = "Level1"
        Me.grdInterviewSch.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grdInterviewSch.Location = New System.Drawing.Point(0, 0)
        Me.grdInterviewSch.MainView = Me.gvInterviewSch
        Me.grdInterviewSch.Name = "grdInterviewSch"
        Me.grdInterviewSch.Size = New System.Drawing.Size(733, 167)
        Me.grdInterviewSch.TabIndex = 8
        Me.grdInterviewSch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvInterviewSch, Me.grdDetails})
        '
        'gvInterviewSch
        '
        Me.gvInterviewSch.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvInterviewSch.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvInterviewSch.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.gvInterviewSch.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvInterviewSch.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(213, Byte), CType(222, Byte), CType(183, Byte))
        Me.gvInterviewSch.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvInterviewSch.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvInterviewSch.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.gvInterviewSch.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvInterviewSch.Appearance.Empty.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.EvenRow.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvInterviewSch.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvInterviewSch.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.gvInterviewSch.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvInterviewSch.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.gvInterviewSch.Appearance.FilterPanel.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.FilterPanel.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(128, Byte), CType(88, Byte))
        Me.gvInterviewSch.Appearance.FixedLine.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.gvInterviewSch.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvInterviewSch.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvInterviewSch.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvInterviewSch.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvInterviewSch.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvInterviewSch.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvInterviewSch.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvInterviewSch.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.GroupButton.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.GroupButton.Options.UseBorderColor = True
        Me.gvInterviewSch.Appearance.GroupButton.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvInterviewSch.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvInterviewSch.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvInterviewSch.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.gvInterviewSch.Appearance.GroupFooter.Options.UseFont = True
        Me.gvInterviewSch.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvInterviewSch.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvInterviewSch.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvInterviewSch.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.GroupRow.Options.UseBorderColor = True
        Me.gvInterviewSch.Appearance.GroupRow.Options.UseFont = True
        Me.gvInterviewSch.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvInterviewSch.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvInterviewSch.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvInterviewSch.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvInterviewSch.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(207, Byte), CType(170, Byte))
        Me.gvInterviewSch.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvInterviewSch.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(168, Byte), CType(128, Byte))
        Me.gvInterviewSch.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(253, Byte), CType(247, Byte))
        Me.gvInterviewSch.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvInterviewSch.Appearance.Preview.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.Preview.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvInterviewSch.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvInterviewSch.Appearance.Row.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.Row.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.gvInterviewSch.Appearance.RowSeparator.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(166, Byte), CType(178, Byte), CType(133, Byte))
        Me.gvInterviewSch.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.gvInterviewSch.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvInterviewSch.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.gvInterviewSch.Appearance.TopNewRow.Options.UseBackColor = True
        Me.gvInterviewSch.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(160, Byte), CType(188, Byte))
        Me.gvInterviewSch.Appearance.VertLine.Options.UseBackColor = True
        Me.gvInterviewSch.GridControl = Me.grdInterviewSch
        Me.gvInterviewSch.Name = "gvInterviewSch"
        Me.gvInterviewSch.OptionsBehavior.Editable = False
        Me.gvInterviewSch.OptionsCustomization.AllowColumnMoving = False
        Me.gvInterviewSch.OptionsCustomization.AllowFilter = False
        Me.gvInterviewSch.OptionsDetail.ShowDetailTabs = False
        Me.gvInterviewSch.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gvInterviewSch.OptionsFilter.AllowFilterEditor = False
        Me.gvInterviewSch.OptionsFilter.AllowMRUFilterList = False
        Me.gvInterviewSch.OptionsMenu.EnableColumnMenu = False
        Me.gvInterviewSch.OptionsMenu.EnableFooterMenu = False
        Me.gvInterviewSch.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvInterviewSch.OptionsView.EnableAppearanceEvenRow = True
        Me.gvInterviewSch.OptionsView.ShowColumnHeaders = False
        Me.gvInterviewSch.OptionsView.ShowGroupPanel = False
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(640, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "OK"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtFilledPos)
        Me.GroupControl1.Controls.Add(Me.txtNoOfPos)
        Me.GroupControl1.Controls.Add(Me.txtPosTitle)
        Me.GroupControl1.Controls.Add(Me.txtCompanyName)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.txt_ContPer)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(746, 80)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "Vacancy Details"
        '
        'txtFilledPos
        '
        Me.txtFilledPos.Location = New System.Drawing.Point(659, 54)
        Me.txtFilledPos.Name = "txtFilledPos"
        Me.txtFilledPos.Properties.ReadOnly = True
        Me.txtFilledPos.Size = New System.Drawing.Size(60, 20)
        Me.txtFilledPos.TabIndex = 12
        '
        'txtNoOfPos
        '
        Me.txtNoOfPos.Location = New System.Drawing.Point(479, 54)
        Me.txtNoOfPos.Name = "txtNoOfPos"
        Me.txtNoOfPos.Properties.ReadOnly = True
        Me.txtNoOfPos.Size = New System.Drawing.Size(60, 20)
        Me.txtNoOfPos.TabIndex = 11
        '
        'txtPosTitle
        '
        Me.txtPosTitle.Location = New System.Drawing.Point(479, 27)
        Me.txtPosTitle.Name = "txtPosTitle"
        Me.txtPosTitle.Properties.ReadOnly = True
        Me.txtPosTitle.Size = New System.Drawing.Size(240, 20)
        Me.txtPosTitle.TabIndex = 10
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(127, 27)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Properties.ReadOnly = True
        Me.txtCompanyName.Size = New System.Drawing.Size(240, 20)
        Me.txtCompanyName.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(31, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Client Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(383, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Job Title:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(383, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "No of Vacancies:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(559, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Filled Vacancies:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_ContPer
        '
        Me.txt_ContPer.Location = New System.Drawing.Point(127, 54)
        Me.txt_ContPer.Name = "txt_ContPer"
        Me.txt_ContPer.Properties.ReadOnly = True
        Me.txt_ContPer.Size = New System.Drawing.Size(240, 20)
        Me.txt_ContPer.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Contact Person:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.ChlSelectall)
        Me.PanelControl1.Controls.Add(Me.grdCandidate)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(738, 192)
        Me.PanelControl1.TabIndex = 5
        Me.PanelControl1.Text = "PanelControl1"
        '
        'ChlSelectall
        '
        Me.ChlSelectall.Location = New System.Drawing.Point(10, 4)
        Me.ChlSelectall.Name = "ChlSelectall"
        Me.ChlSelectall.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ChlSelectall.Properties.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.ChlSelectall.Properties.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.ChlSelectall.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 2.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChlSelectall.Properties.Appearance.Options.UseBackColor = True
        Me.ChlSelectall.Properties.Appearance.Options.UseBorderColor = True
        Me.ChlSelectall.Properties.Appearance.Options.UseFont = True
        Me.ChlSelectall.Properties.Caption = ""
        Me.ChlSelectall.Size = New System.Drawing.Size(16, 19)
        Me.ChlSelectall.TabIndex = 45
        '
        'grdCandidate
        '
        Me.grdCandidate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCandidate.EmbeddedNavigator.Name = ""
        Me.grdCandidate.Location = New System.Drawing.Point(2, 2)
        Me.grdCandidate.MainView = Me.gvCandidate
        Me.grdCandidate.Name = "grdCandidate"
        Me.grdCandidate.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.Rescheck1})
        Me.grdCandidate.Size = New System.Drawing.Size(734, 188)
        Me.grdCandidate.TabIndex = 8
        Me.grdCandidate.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCandidate})
        '
        'gvCandidate
        '
        Me.gvCandidate.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvCandidate.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvCandidate.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.gvCandidate.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.gvCandidate.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.gvCandidate.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvCandidate.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(213, Byte), CType(222, Byte), CType(183, Byte))
        Me.gvCandidate.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvCandidate.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvCandidate.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.gvCandidate.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.gvCandidate.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.gvCandidate.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvCandidate.Appearance.Empty.Options.UseBackColor = True
        Me.gvCandidate.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvCandidate.Appearance.EvenRow.Options.UseForeColor = True
        Me.gvCandidate.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvCandidate.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvCandidate.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.gvCandidate.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.gvCandidate.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.gvCandidate.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvCandidate.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.gvCandidate.Appearance.FilterPanel.Options.UseBackColor = True
        Me.gvCandidate.Appearance.FilterPanel.Options.UseForeColor = True
        Me.gvCandidate.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(128, Byte), CType(88, Byte))
        Me.gvCandidate.Appearance.FixedLine.Options.UseBackColor = True
        Me.gvCandidate.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.gvCandidate.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvCandidate.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvCandidate.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvCandidate.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvCandidate.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvCandidate.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvCandidate.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvCandidate.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvCandidate.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvCandidate.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvCandidate.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gvCandidate.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvCandidate.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvCandidate.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.GroupButton.Options.UseBackColor = True
        Me.gvCandidate.Appearance.GroupButton.Options.UseBorderColor = True
        Me.gvCandidate.Appearance.GroupButton.Options.UseForeColor = True
        Me.gvCandidate.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvCandidate.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvCandidate.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvCandidate.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvCandidate.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.gvCandidate.Appearance.GroupFooter.Options.UseFont = True
        Me.gvCandidate.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvCandidate.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvCandidate.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvCandidate.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvCandidate.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvCandidate.Appearance.GroupRow.Options.UseBorderColor = True
        Me.gvCandidate.Appearance.GroupRow.Options.UseFont = True
        Me.gvCandidate.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvCandidate.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvCandidate.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvCandidate.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvCandidate.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvCandidate.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvCandidate.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvCandidate.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(207, Byte), CType(170, Byte))
        Me.gvCandidate.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvCandidate.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvCandidate.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvCandidate.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(168, Byte), CType(128, Byte))
        Me.gvCandidate.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvCandidate.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(253, Byte), CType(247, Byte))
        Me.gvCandidate.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvCandidate.Appearance.Preview.Options.UseBackColor = True
        Me.gvCandidate.Appearance.Preview.Options.UseForeColor = True
        Me.gvCandidate.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvCandidate.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvCandidate.Appearance.Row.Options.UseBackColor = True
        Me.gvCandidate.Appearance.Row.Options.UseForeColor = True
        Me.gvCandidate.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.gvCandidate.Appearance.RowSeparator.Options.UseBackColor = True
        Me.gvCandidate.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(166, Byte), CType(178, Byte), CType(133, Byte))
        Me.gvCandidate.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.gvCandidate.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvCandidate.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvCandidate.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.gvCandidate.Appearance.TopNewRow.Options.UseBackColor = True
        Me.gvCandidate.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(160, Byte), CType(188, Byte))
        Me.gvCandidate.Appearance.VertLine.Options.UseBackColor = True
        Me.gvCandidate.GridControl = Me.grdCandidate
        Me.gvCandidate.Name = "gvCandidate"
        Me.gvCandidate.OptionsCustomization.AllowColumnMoving = False
        Me.gvCandidate.OptionsCustomization.AllowFilter = False
        Me.gvCandidate.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gvCandidate.OptionsFilter.AllowFilterEditor = False
        Me.gvCandidate.OptionsFilter.AllowMRUFilterList = False
        Me.gvCandidate.OptionsMenu.EnableColumnMenu = False
        Me.gvCandidate.OptionsMenu.EnableFooterMenu = False
        Me.gvCandidate.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvCandidate.OptionsView.EnableAppearanceEvenRow = True
        Me.gvCandidate.OptionsView.ShowGroupPanel = False
        Me.gvCandidate.OptionsView.ShowIndicator = False
        '
        'Rescheck1
        '
        Me.Rescheck1.AutoHeight = False
        Me.Rescheck1.Name = "Rescheck1"
        Me.Rescheck1.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.Rescheck1.ValueChecked = 0
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(592, 115)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(120, 25)
        Me.cmdAdd.TabIndex = 12
        Me.cmdAdd.Text = "Add"
        '
        'cmdMoveto
        '
        Me.cmdMoveto.Location = New System.Drawing.Point(24, 8)
        Me.cmdMoveto.Name = "cmdMoveto"
        Me.cmdMoveto.Size = New System.Drawing.Size(96, 24)
        Me.cmdMoveto.TabIndex = 11
        Me.cmdMoveto.Text = "Move Back To"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.PanelControl1)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl3.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(742, 214)
        Me.GroupControl3.TabIndex = 13
        Me.GroupControl3.Text = "Candidate List"
        '
        'PersistentRepository1
        '
        Me.PersistentRepository1.Items.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ResImage, Me.ResCheck})
        '
        'ResImage
        '
        Me.ResImage.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ResImage.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 0, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 2, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 3, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 5, 2)})
        Me.ResImage.Name = "ResImage"
        '
        'ResCheck
        '
        Me.ResCheck.Name = "ResCheck"
        Me.ResCheck.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'tbInformation
        '
        Me.tbInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInformation.Location = New System.Drawing.Point(2, 216)
        Me.tbInformation.Name = "tbInformation"
        Me.tbInformation.SelectedTabPage = Me.tbIntSchedule
        Me.tbInformation.Size = New System.Drawing.Size(742, 197)
        Me.tbInformation.TabIndex = 14
        Me.tbInformation.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbIntSchedule})
        Me.tbInformation.Text = "XtraTabControl1"
        '
        'tbIntSchedule
        '
        Me.tbIntSchedule.Controls.Add(Me.grdInterviewSch)
        Me.tbIntSchedule.Name = "tbIntSchedule"
        Me.tbIntSchedule.Size = New System.Drawing.Size(733, 167)
        Me.tbIntSchedule.Text = "Datewise Interview Schedules"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.movebar1, "Short Listed (1st Interview)"), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.movebar11, "Decision Pending (1st Interview)"), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.movebar61, "Not Appeared (1st Interview)"), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.movebar2, "Short Listed (2nd Interview)"), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.movebar21, "Decision Pending (2nd Interview)"), New DevExpress.XtraBars.LinkPersistInfo(Me.movebar62), New DevExpress.XtraBars.LinkPersistInfo(Me.movebar7), New DevExpress.XtraBars.LinkPersistInfo(Me.movebar71), New DevExpress.XtraBars.LinkPersistInfo(Me.movebar64), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.movebar3, "Short Listed (Final Interview)"), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.movebar31, "Decision Pending (Final Interview)"), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Caption, Me.movebar63, "Not Appeared (Final Interview)")})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'movebar1
        '
        Me.movebar1.Caption = "1st Interview Shortlisted"
        Me.movebar1.Id = 0
        Me.movebar1.Name = "movebar1"
        Me.movebar1.Tag = "1"
        Me.movebar1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'movebar11
        '
        Me.movebar11.Caption = "1 st Interview Pending"
        Me.movebar11.Id = 1
        Me.movebar11.Name = "movebar11"
        Me.movebar11.Tag = "11"
        Me.movebar11.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'movebar61
        '
        Me.movebar61.Caption = "1 st Interview Not  Appear"
        Me.movebar61.Id = 7
        Me.movebar61.Name = "movebar61"
        Me.movebar61.Tag = "61"
        Me.movebar61.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'movebar2
        '
        Me.movebar2.Caption = "2 nd Interview Shortlisted"
        Me.movebar2.Id = 2
        Me.movebar2.Name = "movebar2"
        Me.movebar2.Tag = "2"
        Me.movebar2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'movebar21
        '
        Me.movebar21.Caption = "2 nd Interview Pending"
        Me.movebar21.Id = 4
        Me.movebar21.Name = "movebar21"
        Me.movebar21.Tag = "21"
        Me.movebar21.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'movebar62
        '
        Me.movebar62.Caption = "Not Appeared (2nd Interview)"
        Me.movebar62.Id = 8
        Me.movebar62.Name = "movebar62"
        Me.movebar62.Tag = "62"
        Me.movebar62.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'movebar7
        '
        Me.movebar7.Caption = "Short Listed (3rd Interview)"
        Me.movebar7.Id = 13
        Me.movebar7.Name = "movebar7"
        Me.movebar7.Tag = "7"
        '
        'movebar71
        '
        Me.movebar71.Caption = "Decision Pending (3rd Interview)"
        Me.movebar71.Id = 12
        Me.movebar71.Name = "movebar71"
        Me.movebar71.Tag = "71"
        '
        'movebar64
        '
        Me.movebar64.Caption = "Not Appeared (3rd Interview)"
        Me.movebar64.Id = 11
        Me.movebar64.Name = "movebar64"
        Me.movebar64.Tag = "64"
        '
        'movebar3
        '
        Me.movebar3.Caption = "Final Interview Shortlisted"
        Me.movebar3.Id = 5
        Me.movebar3.Name = "movebar3"
        Me.movebar3.Tag = "3"
        Me.movebar3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'movebar31
        '
        Me.movebar31.Caption = "Final Interview Pending"
        Me.movebar31.Id = 6
        Me.movebar31.Name = "movebar31"
        Me.movebar31.Tag = "31"
        Me.movebar31.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'movebar63
        '
        Me.movebar63.Caption = "Final Interview Not  Appear"
        Me.movebar63.Id = 9
        Me.movebar63.Name = "movebar63"
        Me.movebar63.Tag = "63"
        Me.movebar63.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.movebar1, Me.movebar11, Me.movebar2, Me.movebar21, Me.movebar3, Me.movebar31, Me.movebar61, Me.movebar62, Me.movebar63, Me.BarButtonItem10, Me.movebar64, Me.movebar71, Me.movebar7})
        Me.BarManager1.MaxItemId = 14
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 2"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.Text = "Custom 2"
        Me.Bar1.Visible = False
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "BarButtonItem10"
        Me.BarButtonItem10.Id = 10
        Me.BarButtonItem10.Name = "BarButtonItem10"
        Me.BarButtonItem10.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'PnlInt
        '
        Me.PnlInt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PnlInt.Controls.Add(Me.GroupControl4)
        Me.PnlInt.Controls.Add(Me.GroupControl2)
        Me.PnlInt.Location = New System.Drawing.Point(8, 86)
        Me.PnlInt.Name = "PnlInt"
        Me.PnlInt.Size = New System.Drawing.Size(576, 56)
        Me.PnlInt.TabIndex = 15
        Me.PnlInt.Text = "PanelControl3"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.PIntRG2)
        Me.GroupControl4.Location = New System.Drawing.Point(248, 3)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(312, 48)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Interview Number"
        '
        'PIntRG2
        '
        Me.PIntRG2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PIntRG2.Location = New System.Drawing.Point(2, 20)
        Me.PIntRG2.Name = "PIntRG2"
        Me.PIntRG2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PIntRG2.Properties.Appearance.Options.UseBackColor = True
        Me.PIntRG2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PIntRG2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "First"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Second"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Third"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Final")})
        Me.PIntRG2.Size = New System.Drawing.Size(308, 26)
        Me.PIntRG2.TabIndex = 1
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.PIntRG1)
        Me.GroupControl2.Location = New System.Drawing.Point(9, 3)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(231, 48)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Schedule for"
        '
        'PIntRG1
        '
        Me.PIntRG1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PIntRG1.Location = New System.Drawing.Point(2, 20)
        Me.PIntRG1.Name = "PIntRG1"
        Me.PIntRG1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PIntRG1.Properties.Appearance.Options.UseBackColor = True
        Me.PIntRG1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PIntRG1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "ShortListed"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Not Appeared")})
        Me.PIntRG1.Size = New System.Drawing.Size(227, 26)
        Me.PIntRG1.TabIndex = 0
        '
        'PnlDec
        '
        Me.PnlDec.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PnlDec.Controls.Add(Me.GroupControl6)
        Me.PnlDec.Controls.Add(Me.GroupControl5)
        Me.PnlDec.Location = New System.Drawing.Point(8, 86)
        Me.PnlDec.Name = "PnlDec"
        Me.PnlDec.Size = New System.Drawing.Size(576, 56)
        Me.PnlDec.TabIndex = 16
        Me.PnlDec.Text = "PanelControl4"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.PDecRG2)
        Me.GroupControl6.Location = New System.Drawing.Point(248, 3)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(312, 48)
        Me.GroupControl6.TabIndex = 4
        Me.GroupControl6.Text = "Interview Number"
        '
        'PDecRG2
        '
        Me.PDecRG2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PDecRG2.Location = New System.Drawing.Point(2, 20)
        Me.PDecRG2.Name = "PDecRG2"
        Me.PDecRG2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PDecRG2.Properties.Appearance.Options.UseBackColor = True
        Me.PDecRG2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PDecRG2.Properties.Columns = 4
        Me.PDecRG2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "First"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Second"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Third"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Final")})
        Me.PDecRG2.Size = New System.Drawing.Size(308, 26)
        Me.PDecRG2.TabIndex = 1
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.PDecRG1)
        Me.GroupControl5.Location = New System.Drawing.Point(9, 3)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(231, 48)
        Me.GroupControl5.TabIndex = 3
        Me.GroupControl5.Text = "Make a Decision"
        '
        'PDecRG1
        '
        Me.PDecRG1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PDecRG1.Location = New System.Drawing.Point(2, 20)
        Me.PDecRG1.Name = "PDecRG1"
        Me.PDecRG1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PDecRG1.Properties.Appearance.Options.UseBackColor = True
        Me.PDecRG1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PDecRG1.Properties.Columns = 3
        Me.PDecRG1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Shortlisted"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected         "), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Rejected")})
        Me.PDecRG1.Size = New System.Drawing.Size(227, 26)
        Me.PDecRG1.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.cmdSwitch)
        Me.PanelControl2.Controls.Add(Me.GroupControl1)
        Me.PanelControl2.Controls.Add(Me.cmdAdd)
        Me.PanelControl2.Controls.Add(Me.PnlDec)
        Me.PanelControl2.Controls.Add(Me.PnlInt)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 24)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(746, 144)
        Me.PanelControl2.TabIndex = 17
        Me.PanelControl2.Text = "PanelControl2"
        '
        'cmdSwitch
        '
        Me.cmdSwitch.Location = New System.Drawing.Point(592, 89)
        Me.cmdSwitch.Name = "cmdSwitch"
        Me.cmdSwitch.Size = New System.Drawing.Size(120, 25)
        Me.cmdSwitch.TabIndex = 17
        Me.cmdSwitch.Text = "Switch to"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.tbInformation)
        Me.PanelControl3.Controls.Add(Me.GroupControl3)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(0, 168)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(746, 415)
        Me.PanelControl3.TabIndex = 18
        Me.PanelControl3.Text = "PanelControl3"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.cmdCancel)
        Me.PanelControl4.Controls.Add(Me.cmdMoveto)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(0, 583)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(746, 40)
        Me.PanelControl4.TabIndex = 19
        Me.PanelControl4.Text = "PanelControl4"
        '
        'frmIntSchld
        '
        Me.AcceptButton = Me.cmdCancel
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(746, 623)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl4)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIntSchld"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Interview Schedule"
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdInterviewSch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvInterviewSch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtFilledPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoOfPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPosTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_ContPer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.ChlSelectall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCandidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCandidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rescheck1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.ResImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbInformation.ResumeLayout(False)
        Me.tbIntSchedule.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PnlInt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlInt.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.PIntRG2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.PIntRG1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PnlDec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDec.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.PDecRG2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.PDecRG1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
