Partial Public Class frmMatchCand
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMatchCand))
        Me.txtExpMin = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.rdoKeywords = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtKeyword = New DevExpress.XtraEditors.MemoEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.grdSearchCandidate = New DevExpress.XtraGrid.GridControl
        Me.viewSearchCandidate = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptchkSearchCand = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.grdShortlisted = New DevExpress.XtraGrid.GridControl
        Me.viewShortlisted = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptchkMatchCand = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.xtratabCriteria = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.grdQualification = New DevExpress.XtraGrid.GridControl
        Me.viewQualification = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptQualiEss = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.grdMajorsubject = New DevExpress.XtraGrid.GridControl
        Me.viewMajorSubject = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptMajorSubjectEss = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.grdIndustryType = New DevExpress.XtraGrid.GridControl
        Me.viewIndustryType = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptIndustryTypeEss = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.grdLocation = New DevExpress.XtraGrid.GridControl
        Me.viewLocation = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptLocationEss = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage
        Me.grdPosLvl = New DevExpress.XtraGrid.GridControl
        Me.gvPosLvl = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptPoslvl = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.txtSkill = New DevExpress.XtraEditors.MemoEdit
        Me.rdoSkills = New DevExpress.XtraEditors.RadioGroup
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.txtCurrentSalaryMax = New DevExpress.XtraEditors.TextEdit
        Me.txtCurrentSalaryMin = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtExpectedSalayMax = New DevExpress.XtraEditors.TextEdit
        Me.txtExpectedSalaryMin = New DevExpress.XtraEditors.TextEdit
        Me.txtExpMax = New DevExpress.XtraEditors.TextEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdSearch = New DevExpress.XtraEditors.SimpleButton
        Me.cmdShortlist = New DevExpress.XtraEditors.SimpleButton
        Me.cmdShortlistRemove = New DevExpress.XtraEditors.SimpleButton
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.xtratabSearchCriteria = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage
        Me.chkPreviewCV = New DevExpress.XtraEditors.CheckEdit
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lblResumeNot = New System.Windows.Forms.Label
        Me.rtfResumeShow = New System.Windows.Forms.RichTextBox
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.chkSearchAvailableCand = New DevExpress.XtraEditors.CheckEdit
        Me.cmdReset = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSearchCancel = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        CType(Me.txtExpMin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoKeywords.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtKeyword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.grdSearchCandidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewSearchCandidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptchkSearchCand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.grdShortlisted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewShortlisted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptchkMatchCand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtratabCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtratabCriteria.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.grdQualification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewQualification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptQualiEss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.grdMajorsubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewMajorSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptMajorSubjectEss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.grdIndustryType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewIndustryType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptIndustryTypeEss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.grdLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptLocationEss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage7.SuspendLayout()
        CType(Me.grdPosLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvPosLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptPoslvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.txtSkill.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoSkills.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.txtCurrentSalaryMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentSalaryMin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpectedSalayMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpectedSalaryMin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtratabSearchCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtratabSearchCriteria.SuspendLayout()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.chkPreviewCV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSearchAvailableCand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtExpMin
        '
        Me.txtExpMin.Location = New System.Drawing.Point(98, 40)
        Me.txtExpMin.Name = "txtExpMin"
        Me.txtExpMin.Properties.Mask.EditMask = "\d?\d?\.\d?\d?"
        Me.txtExpMin.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtExpMin.Size = New System.Drawing.Size(75, 20)
        Me.txtExpMin.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Experience:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(98, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Min."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoKeywords
        '
        Me.rdoKeywords.Location = New System.Drawing.Point(6, 74)
        Me.rdoKeywords.Name = "rdoKeywords"
        Me.rdoKeywords.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdoKeywords.Properties.Appearance.Options.UseBackColor = True
        Me.rdoKeywords.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdoKeywords.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All words"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Any word"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Exact phrase")})
        Me.rdoKeywords.Size = New System.Drawing.Size(248, 30)
        Me.rdoKeywords.TabIndex = 1
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtKeyword)
        Me.GroupControl2.Controls.Add(Me.rdoKeywords)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 11)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(260, 110)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Keywords"
        '
        'txtKeyword
        '
        Me.txtKeyword.Location = New System.Drawing.Point(8, 24)
        Me.txtKeyword.Name = "txtKeyword"
        Me.txtKeyword.Size = New System.Drawing.Size(248, 42)
        Me.txtKeyword.TabIndex = 0
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.grdSearchCandidate)
        Me.GroupControl3.Location = New System.Drawing.Point(6, 8)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(325, 188)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Searched Candidates"
        '
        'grdSearchCandidate
        '
        Me.grdSearchCandidate.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdSearchCandidate.EmbeddedNavigator
        '
        Me.grdSearchCandidate.EmbeddedNavigator.Name = ""
        Me.grdSearchCandidate.Location = New System.Drawing.Point(2, 20)
        Me.grdSearchCandidate.MainView = Me.viewSearchCandidate
        Me.grdSearchCandidate.Name = "grdSearchCandidate"
        Me.grdSearchCandidate.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptchkSearchCand})
        Me.grdSearchCandidate.Size = New System.Drawing.Size(321, 166)
        Me.grdSearchCandidate.TabIndex = 11
        Me.grdSearchCandidate.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewSearchCandidate})
        '
        'viewSearchCandidate
        '
        Me.viewSearchCandidate.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewSearchCandidate.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewSearchCandidate.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.viewSearchCandidate.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewSearchCandidate.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.viewSearchCandidate.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewSearchCandidate.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewSearchCandidate.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.viewSearchCandidate.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.viewSearchCandidate.Appearance.Empty.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.EvenRow.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.EvenRow.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewSearchCandidate.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.viewSearchCandidate.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.viewSearchCandidate.Appearance.FilterPanel.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.FilterPanel.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FixedLine.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.viewSearchCandidate.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.FocusedCell.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.FocusedCell.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.viewSearchCandidate.Appearance.FocusedRow.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.FocusedRow.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewSearchCandidate.Appearance.FooterPanel.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.viewSearchCandidate.Appearance.FooterPanel.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewSearchCandidate.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewSearchCandidate.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.GroupButton.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.GroupButton.Options.UseBorderColor = True
        Me.viewSearchCandidate.Appearance.GroupButton.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewSearchCandidate.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewSearchCandidate.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewSearchCandidate.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.GroupFooter.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.viewSearchCandidate.Appearance.GroupFooter.Options.UseFont = True
        Me.viewSearchCandidate.Appearance.GroupFooter.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewSearchCandidate.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.GroupPanel.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.GroupPanel.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewSearchCandidate.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewSearchCandidate.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewSearchCandidate.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.GroupRow.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.GroupRow.Options.UseBorderColor = True
        Me.viewSearchCandidate.Appearance.GroupRow.Options.UseFont = True
        Me.viewSearchCandidate.Appearance.GroupRow.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewSearchCandidate.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewSearchCandidate.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewSearchCandidate.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.viewSearchCandidate.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.viewSearchCandidate.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewSearchCandidate.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.viewSearchCandidate.Appearance.HorzLine.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.viewSearchCandidate.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewSearchCandidate.Appearance.Preview.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.Preview.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.viewSearchCandidate.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.viewSearchCandidate.Appearance.Row.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.Row.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.viewSearchCandidate.Appearance.RowSeparator.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.viewSearchCandidate.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.viewSearchCandidate.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.SelectedRow.Options.UseForeColor = True
        Me.viewSearchCandidate.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.viewSearchCandidate.Appearance.TopNewRow.Options.UseBackColor = True
        Me.viewSearchCandidate.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.viewSearchCandidate.Appearance.VertLine.Options.UseBackColor = True
        Me.viewSearchCandidate.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn20})
        Me.viewSearchCandidate.GridControl = Me.grdSearchCandidate
        Me.viewSearchCandidate.Name = "viewSearchCandidate"
        Me.viewSearchCandidate.OptionsBehavior.Editable = False
        Me.viewSearchCandidate.OptionsCustomization.AllowColumnMoving = False
        Me.viewSearchCandidate.OptionsMenu.EnableColumnMenu = False
        Me.viewSearchCandidate.OptionsMenu.EnableFooterMenu = False
        Me.viewSearchCandidate.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewSearchCandidate.OptionsSelection.MultiSelect = True
        Me.viewSearchCandidate.OptionsView.EnableAppearanceEvenRow = True
        Me.viewSearchCandidate.OptionsView.ShowGroupPanel = False
        Me.viewSearchCandidate.OptionsView.ShowIndicator = False
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Name"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 0
        Me.GridColumn20.Width = 256
        '
        'rptchkSearchCand
        '
        Me.rptchkSearchCand.AutoHeight = False
        Me.rptchkSearchCand.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style7
        Me.rptchkSearchCand.Name = "rptchkSearchCand"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.grdShortlisted)
        Me.GroupControl4.Location = New System.Drawing.Point(387, 8)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(325, 188)
        Me.GroupControl4.TabIndex = 3
        Me.GroupControl4.Text = "Short Listed Candidates"
        '
        'grdShortlisted
        '
        Me.grdShortlisted.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdShortlisted.EmbeddedNavigator
        '
        Me.grdShortlisted.EmbeddedNavigator.Name = ""
        Me.grdShortlisted.Location = New System.Drawing.Point(2, 20)
        Me.grdShortlisted.MainView = Me.viewShortlisted
        Me.grdShortlisted.Name = "grdShortlisted"
        Me.grdShortlisted.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptchkMatchCand})
        Me.grdShortlisted.Size = New System.Drawing.Size(321, 166)
        Me.grdShortlisted.TabIndex = 0
        Me.grdShortlisted.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewShortlisted})
        '
        'viewShortlisted
        '
        Me.viewShortlisted.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewShortlisted.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewShortlisted.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.viewShortlisted.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewShortlisted.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.viewShortlisted.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewShortlisted.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewShortlisted.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.viewShortlisted.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.viewShortlisted.Appearance.Empty.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.EvenRow.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.EvenRow.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewShortlisted.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewShortlisted.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.viewShortlisted.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewShortlisted.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.viewShortlisted.Appearance.FilterPanel.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.FilterPanel.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.viewShortlisted.Appearance.FixedLine.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.viewShortlisted.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.FocusedCell.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.FocusedCell.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewShortlisted.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.viewShortlisted.Appearance.FocusedRow.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.FocusedRow.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewShortlisted.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewShortlisted.Appearance.FooterPanel.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.viewShortlisted.Appearance.FooterPanel.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewShortlisted.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewShortlisted.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.GroupButton.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.GroupButton.Options.UseBorderColor = True
        Me.viewShortlisted.Appearance.GroupButton.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewShortlisted.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewShortlisted.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewShortlisted.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.GroupFooter.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.viewShortlisted.Appearance.GroupFooter.Options.UseFont = True
        Me.viewShortlisted.Appearance.GroupFooter.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewShortlisted.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.GroupPanel.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.GroupPanel.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewShortlisted.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewShortlisted.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewShortlisted.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.GroupRow.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.GroupRow.Options.UseBorderColor = True
        Me.viewShortlisted.Appearance.GroupRow.Options.UseFont = True
        Me.viewShortlisted.Appearance.GroupRow.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewShortlisted.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewShortlisted.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewShortlisted.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.viewShortlisted.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.viewShortlisted.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewShortlisted.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.viewShortlisted.Appearance.HorzLine.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.viewShortlisted.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewShortlisted.Appearance.Preview.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.Preview.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.viewShortlisted.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.viewShortlisted.Appearance.Row.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.Row.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.viewShortlisted.Appearance.RowSeparator.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.viewShortlisted.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.viewShortlisted.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.SelectedRow.Options.UseForeColor = True
        Me.viewShortlisted.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.viewShortlisted.Appearance.TopNewRow.Options.UseBackColor = True
        Me.viewShortlisted.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.viewShortlisted.Appearance.VertLine.Options.UseBackColor = True
        Me.viewShortlisted.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn22})
        Me.viewShortlisted.GridControl = Me.grdShortlisted
        Me.viewShortlisted.Name = "viewShortlisted"
        Me.viewShortlisted.OptionsBehavior.Editable = False
        Me.viewShortlisted.OptionsCustomization.AllowColumnMoving = False
        Me.viewShortlisted.OptionsMenu.EnableColumnMenu = False
        Me.viewShortlisted.OptionsMenu.EnableFooterMenu = False
        Me.viewShortlisted.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewShortlisted.OptionsSelection.MultiSelect = True
        Me.viewShortlisted.OptionsView.EnableAppearanceEvenRow = True
        Me.viewShortlisted.OptionsView.ShowGroupPanel = False
        Me.viewShortlisted.OptionsView.ShowIndicator = False
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Name"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 0
        Me.GridColumn22.Width = 256
        '
        'rptchkMatchCand
        '
        Me.rptchkMatchCand.AutoHeight = False
        Me.rptchkMatchCand.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style7
        Me.rptchkMatchCand.Name = "rptchkMatchCand"
        '
        'xtratabCriteria
        '
        Me.xtratabCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtratabCriteria.Location = New System.Drawing.Point(2, 2)
        Me.xtratabCriteria.Name = "xtratabCriteria"
        Me.xtratabCriteria.SelectedTabPage = Me.XtraTabPage1
        Me.xtratabCriteria.Size = New System.Drawing.Size(436, 311)
        Me.xtratabCriteria.TabIndex = 0
        Me.xtratabCriteria.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage7})
        Me.xtratabCriteria.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.grdQualification)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(427, 281)
        Me.XtraTabPage1.Text = "Qualifications"
        '
        'grdQualification
        '
        Me.grdQualification.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdQualification.EmbeddedNavigator
        '
        Me.grdQualification.EmbeddedNavigator.Name = ""
        Me.grdQualification.Location = New System.Drawing.Point(0, 0)
        Me.grdQualification.MainView = Me.viewQualification
        Me.grdQualification.Name = "grdQualification"
        Me.grdQualification.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptQualiEss})
        Me.grdQualification.Size = New System.Drawing.Size(427, 281)
        Me.grdQualification.TabIndex = 10
        Me.grdQualification.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewQualification})
        '
        'viewQualification
        '
        Me.viewQualification.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewQualification.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewQualification.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.viewQualification.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.viewQualification.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.viewQualification.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewQualification.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.viewQualification.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewQualification.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewQualification.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.viewQualification.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.viewQualification.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.viewQualification.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.viewQualification.Appearance.Empty.Options.UseBackColor = True
        Me.viewQualification.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.EvenRow.Options.UseBackColor = True
        Me.viewQualification.Appearance.EvenRow.Options.UseForeColor = True
        Me.viewQualification.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewQualification.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewQualification.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.viewQualification.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.viewQualification.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.viewQualification.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewQualification.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.viewQualification.Appearance.FilterPanel.Options.UseBackColor = True
        Me.viewQualification.Appearance.FilterPanel.Options.UseForeColor = True
        Me.viewQualification.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.viewQualification.Appearance.FixedLine.Options.UseBackColor = True
        Me.viewQualification.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.viewQualification.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.FocusedCell.Options.UseBackColor = True
        Me.viewQualification.Appearance.FocusedCell.Options.UseForeColor = True
        Me.viewQualification.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewQualification.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.viewQualification.Appearance.FocusedRow.Options.UseBackColor = True
        Me.viewQualification.Appearance.FocusedRow.Options.UseForeColor = True
        Me.viewQualification.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewQualification.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewQualification.Appearance.FooterPanel.Options.UseBackColor = True
        Me.viewQualification.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.viewQualification.Appearance.FooterPanel.Options.UseForeColor = True
        Me.viewQualification.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewQualification.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewQualification.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.GroupButton.Options.UseBackColor = True
        Me.viewQualification.Appearance.GroupButton.Options.UseBorderColor = True
        Me.viewQualification.Appearance.GroupButton.Options.UseForeColor = True
        Me.viewQualification.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewQualification.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewQualification.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewQualification.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.GroupFooter.Options.UseBackColor = True
        Me.viewQualification.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.viewQualification.Appearance.GroupFooter.Options.UseFont = True
        Me.viewQualification.Appearance.GroupFooter.Options.UseForeColor = True
        Me.viewQualification.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewQualification.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.GroupPanel.Options.UseBackColor = True
        Me.viewQualification.Appearance.GroupPanel.Options.UseForeColor = True
        Me.viewQualification.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewQualification.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewQualification.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewQualification.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.GroupRow.Options.UseBackColor = True
        Me.viewQualification.Appearance.GroupRow.Options.UseBorderColor = True
        Me.viewQualification.Appearance.GroupRow.Options.UseFont = True
        Me.viewQualification.Appearance.GroupRow.Options.UseForeColor = True
        Me.viewQualification.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewQualification.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewQualification.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewQualification.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.viewQualification.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.viewQualification.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.viewQualification.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.viewQualification.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewQualification.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.viewQualification.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.viewQualification.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.viewQualification.Appearance.HorzLine.Options.UseBackColor = True
        Me.viewQualification.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.viewQualification.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewQualification.Appearance.Preview.Options.UseBackColor = True
        Me.viewQualification.Appearance.Preview.Options.UseForeColor = True
        Me.viewQualification.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.viewQualification.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.viewQualification.Appearance.Row.Options.UseBackColor = True
        Me.viewQualification.Appearance.Row.Options.UseForeColor = True
        Me.viewQualification.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.viewQualification.Appearance.RowSeparator.Options.UseBackColor = True
        Me.viewQualification.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.viewQualification.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.viewQualification.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewQualification.Appearance.SelectedRow.Options.UseForeColor = True
        Me.viewQualification.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.viewQualification.Appearance.TopNewRow.Options.UseBackColor = True
        Me.viewQualification.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.viewQualification.Appearance.VertLine.Options.UseBackColor = True
        Me.viewQualification.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3, Me.GridColumn7, Me.GridColumn15})
        Me.viewQualification.GridControl = Me.grdQualification
        Me.viewQualification.Name = "viewQualification"
        Me.viewQualification.OptionsBehavior.Editable = False
        Me.viewQualification.OptionsCustomization.AllowColumnMoving = False
        Me.viewQualification.OptionsMenu.EnableColumnMenu = False
        Me.viewQualification.OptionsMenu.EnableFooterMenu = False
        Me.viewQualification.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewQualification.OptionsView.EnableAppearanceEvenRow = True
        Me.viewQualification.OptionsView.ShowGroupPanel = False
        Me.viewQualification.OptionsView.ShowIndicator = False
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Qualification"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 0
        Me.GridColumn3.Width = 355
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Essential/Preffered"
        Me.GridColumn7.ColumnEdit = Me.rptQualiEss
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 1
        Me.GridColumn7.Width = 121
        '
        'rptQualiEss
        '
        Me.rptQualiEss.AutoHeight = False
        Me.rptQualiEss.Name = "rptQualiEss"
        Me.rptQualiEss.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "CODE"
        Me.GridColumn15.Name = "GridColumn15"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.grdMajorsubject)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(427, 281)
        Me.XtraTabPage2.Text = "Major Subjects"
        '
        'grdMajorsubject
        '
        Me.grdMajorsubject.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdMajorsubject.EmbeddedNavigator
        '
        Me.grdMajorsubject.EmbeddedNavigator.Name = ""
        Me.grdMajorsubject.Location = New System.Drawing.Point(0, 0)
        Me.grdMajorsubject.MainView = Me.viewMajorSubject
        Me.grdMajorsubject.Name = "grdMajorsubject"
        Me.grdMajorsubject.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptMajorSubjectEss})
        Me.grdMajorsubject.Size = New System.Drawing.Size(427, 281)
        Me.grdMajorsubject.TabIndex = 11
        Me.grdMajorsubject.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewMajorSubject})
        '
        'viewMajorSubject
        '
        Me.viewMajorSubject.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewMajorSubject.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewMajorSubject.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.viewMajorSubject.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewMajorSubject.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.viewMajorSubject.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewMajorSubject.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewMajorSubject.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.viewMajorSubject.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.viewMajorSubject.Appearance.Empty.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.EvenRow.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.EvenRow.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewMajorSubject.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewMajorSubject.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.viewMajorSubject.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewMajorSubject.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.viewMajorSubject.Appearance.FilterPanel.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.FilterPanel.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.viewMajorSubject.Appearance.FixedLine.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.viewMajorSubject.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.FocusedCell.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.FocusedCell.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewMajorSubject.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.viewMajorSubject.Appearance.FocusedRow.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.FocusedRow.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewMajorSubject.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewMajorSubject.Appearance.FooterPanel.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.viewMajorSubject.Appearance.FooterPanel.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewMajorSubject.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewMajorSubject.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.GroupButton.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.GroupButton.Options.UseBorderColor = True
        Me.viewMajorSubject.Appearance.GroupButton.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewMajorSubject.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewMajorSubject.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewMajorSubject.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.GroupFooter.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.viewMajorSubject.Appearance.GroupFooter.Options.UseFont = True
        Me.viewMajorSubject.Appearance.GroupFooter.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewMajorSubject.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.GroupPanel.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.GroupPanel.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewMajorSubject.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewMajorSubject.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewMajorSubject.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.GroupRow.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.GroupRow.Options.UseBorderColor = True
        Me.viewMajorSubject.Appearance.GroupRow.Options.UseFont = True
        Me.viewMajorSubject.Appearance.GroupRow.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewMajorSubject.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewMajorSubject.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewMajorSubject.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.viewMajorSubject.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.viewMajorSubject.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewMajorSubject.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.viewMajorSubject.Appearance.HorzLine.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.viewMajorSubject.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewMajorSubject.Appearance.Preview.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.Preview.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.viewMajorSubject.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.viewMajorSubject.Appearance.Row.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.Row.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.viewMajorSubject.Appearance.RowSeparator.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.viewMajorSubject.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.viewMajorSubject.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.SelectedRow.Options.UseForeColor = True
        Me.viewMajorSubject.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.viewMajorSubject.Appearance.TopNewRow.Options.UseBackColor = True
        Me.viewMajorSubject.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.viewMajorSubject.Appearance.VertLine.Options.UseBackColor = True
        Me.viewMajorSubject.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn4, Me.GridColumn5, Me.GridColumn16})
        Me.viewMajorSubject.GridControl = Me.grdMajorsubject
        Me.viewMajorSubject.Name = "viewMajorSubject"
        Me.viewMajorSubject.OptionsBehavior.Editable = False
        Me.viewMajorSubject.OptionsCustomization.AllowColumnMoving = False
        Me.viewMajorSubject.OptionsMenu.EnableColumnMenu = False
        Me.viewMajorSubject.OptionsMenu.EnableFooterMenu = False
        Me.viewMajorSubject.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewMajorSubject.OptionsView.EnableAppearanceEvenRow = True
        Me.viewMajorSubject.OptionsView.ShowGroupPanel = False
        Me.viewMajorSubject.OptionsView.ShowIndicator = False
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Major Subject"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        Me.GridColumn4.Width = 355
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Essential/Preffered"
        Me.GridColumn5.ColumnEdit = Me.rptMajorSubjectEss
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 1
        Me.GridColumn5.Width = 121
        '
        'rptMajorSubjectEss
        '
        Me.rptMajorSubjectEss.AutoHeight = False
        Me.rptMajorSubjectEss.Name = "rptMajorSubjectEss"
        Me.rptMajorSubjectEss.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "CODE"
        Me.GridColumn16.Name = "GridColumn16"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.grdIndustryType)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(427, 281)
        Me.XtraTabPage3.Text = "Industry Types"
        '
        'grdIndustryType
        '
        Me.grdIndustryType.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdIndustryType.EmbeddedNavigator
        '
        Me.grdIndustryType.EmbeddedNavigator.Name = ""
        Me.grdIndustryType.Location = New System.Drawing.Point(0, 0)
        Me.grdIndustryType.MainView = Me.viewIndustryType
        Me.grdIndustryType.Name = "grdIndustryType"
        Me.grdIndustryType.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptIndustryTypeEss})
        Me.grdIndustryType.Size = New System.Drawing.Size(427, 281)
        Me.grdIndustryType.TabIndex = 11
        Me.grdIndustryType.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewIndustryType})
        '
        'viewIndustryType
        '
        Me.viewIndustryType.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewIndustryType.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewIndustryType.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.viewIndustryType.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewIndustryType.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.viewIndustryType.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewIndustryType.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewIndustryType.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.viewIndustryType.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.viewIndustryType.Appearance.Empty.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.EvenRow.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.EvenRow.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewIndustryType.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewIndustryType.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.viewIndustryType.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewIndustryType.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.viewIndustryType.Appearance.FilterPanel.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.FilterPanel.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.viewIndustryType.Appearance.FixedLine.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.viewIndustryType.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.FocusedCell.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.FocusedCell.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewIndustryType.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.viewIndustryType.Appearance.FocusedRow.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.FocusedRow.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewIndustryType.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewIndustryType.Appearance.FooterPanel.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.viewIndustryType.Appearance.FooterPanel.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewIndustryType.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewIndustryType.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.GroupButton.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.GroupButton.Options.UseBorderColor = True
        Me.viewIndustryType.Appearance.GroupButton.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewIndustryType.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewIndustryType.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewIndustryType.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.GroupFooter.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.viewIndustryType.Appearance.GroupFooter.Options.UseFont = True
        Me.viewIndustryType.Appearance.GroupFooter.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewIndustryType.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.GroupPanel.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.GroupPanel.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewIndustryType.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewIndustryType.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewIndustryType.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.GroupRow.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.GroupRow.Options.UseBorderColor = True
        Me.viewIndustryType.Appearance.GroupRow.Options.UseFont = True
        Me.viewIndustryType.Appearance.GroupRow.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewIndustryType.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewIndustryType.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewIndustryType.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.viewIndustryType.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.viewIndustryType.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewIndustryType.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.viewIndustryType.Appearance.HorzLine.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.viewIndustryType.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewIndustryType.Appearance.Preview.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.Preview.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.viewIndustryType.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.viewIndustryType.Appearance.Row.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.Row.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.viewIndustryType.Appearance.RowSeparator.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.viewIndustryType.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.viewIndustryType.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.SelectedRow.Options.UseForeColor = True
        Me.viewIndustryType.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.viewIndustryType.Appearance.TopNewRow.Options.UseBackColor = True
        Me.viewIndustryType.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.viewIndustryType.Appearance.VertLine.Options.UseBackColor = True
        Me.viewIndustryType.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn9, Me.GridColumn10, Me.GridColumn17})
        Me.viewIndustryType.GridControl = Me.grdIndustryType
        Me.viewIndustryType.Name = "viewIndustryType"
        Me.viewIndustryType.OptionsBehavior.Editable = False
        Me.viewIndustryType.OptionsCustomization.AllowColumnMoving = False
        Me.viewIndustryType.OptionsMenu.EnableColumnMenu = False
        Me.viewIndustryType.OptionsMenu.EnableFooterMenu = False
        Me.viewIndustryType.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewIndustryType.OptionsView.EnableAppearanceEvenRow = True
        Me.viewIndustryType.OptionsView.ShowGroupPanel = False
        Me.viewIndustryType.OptionsView.ShowIndicator = False
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Industry Type"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 355
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Essential/Preffered"
        Me.GridColumn10.ColumnEdit = Me.rptIndustryTypeEss
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 121
        '
        'rptIndustryTypeEss
        '
        Me.rptIndustryTypeEss.AutoHeight = False
        Me.rptIndustryTypeEss.Name = "rptIndustryTypeEss"
        Me.rptIndustryTypeEss.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "CODE"
        Me.GridColumn17.Name = "GridColumn17"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.grdLocation)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(427, 281)
        Me.XtraTabPage4.Text = "Locations"
        '
        'grdLocation
        '
        Me.grdLocation.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdLocation.EmbeddedNavigator
        '
        Me.grdLocation.EmbeddedNavigator.Name = ""
        Me.grdLocation.Location = New System.Drawing.Point(0, 0)
        Me.grdLocation.MainView = Me.viewLocation
        Me.grdLocation.Name = "grdLocation"
        Me.grdLocation.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptLocationEss})
        Me.grdLocation.Size = New System.Drawing.Size(427, 281)
        Me.grdLocation.TabIndex = 11
        Me.grdLocation.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewLocation})
        '
        'viewLocation
        '
        Me.viewLocation.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewLocation.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewLocation.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.viewLocation.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.viewLocation.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.viewLocation.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewLocation.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.viewLocation.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.viewLocation.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewLocation.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.viewLocation.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.viewLocation.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.viewLocation.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.viewLocation.Appearance.Empty.Options.UseBackColor = True
        Me.viewLocation.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.EvenRow.Options.UseBackColor = True
        Me.viewLocation.Appearance.EvenRow.Options.UseForeColor = True
        Me.viewLocation.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewLocation.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewLocation.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.viewLocation.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.viewLocation.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.viewLocation.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewLocation.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.viewLocation.Appearance.FilterPanel.Options.UseBackColor = True
        Me.viewLocation.Appearance.FilterPanel.Options.UseForeColor = True
        Me.viewLocation.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.viewLocation.Appearance.FixedLine.Options.UseBackColor = True
        Me.viewLocation.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.viewLocation.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.FocusedCell.Options.UseBackColor = True
        Me.viewLocation.Appearance.FocusedCell.Options.UseForeColor = True
        Me.viewLocation.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewLocation.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.viewLocation.Appearance.FocusedRow.Options.UseBackColor = True
        Me.viewLocation.Appearance.FocusedRow.Options.UseForeColor = True
        Me.viewLocation.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewLocation.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewLocation.Appearance.FooterPanel.Options.UseBackColor = True
        Me.viewLocation.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.viewLocation.Appearance.FooterPanel.Options.UseForeColor = True
        Me.viewLocation.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewLocation.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewLocation.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.GroupButton.Options.UseBackColor = True
        Me.viewLocation.Appearance.GroupButton.Options.UseBorderColor = True
        Me.viewLocation.Appearance.GroupButton.Options.UseForeColor = True
        Me.viewLocation.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewLocation.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewLocation.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewLocation.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.GroupFooter.Options.UseBackColor = True
        Me.viewLocation.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.viewLocation.Appearance.GroupFooter.Options.UseFont = True
        Me.viewLocation.Appearance.GroupFooter.Options.UseForeColor = True
        Me.viewLocation.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.viewLocation.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.GroupPanel.Options.UseBackColor = True
        Me.viewLocation.Appearance.GroupPanel.Options.UseForeColor = True
        Me.viewLocation.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewLocation.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.viewLocation.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.viewLocation.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.GroupRow.Options.UseBackColor = True
        Me.viewLocation.Appearance.GroupRow.Options.UseBorderColor = True
        Me.viewLocation.Appearance.GroupRow.Options.UseFont = True
        Me.viewLocation.Appearance.GroupRow.Options.UseForeColor = True
        Me.viewLocation.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.viewLocation.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.viewLocation.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.viewLocation.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.viewLocation.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.viewLocation.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.viewLocation.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.viewLocation.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewLocation.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.viewLocation.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.viewLocation.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.viewLocation.Appearance.HorzLine.Options.UseBackColor = True
        Me.viewLocation.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.viewLocation.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.viewLocation.Appearance.Preview.Options.UseBackColor = True
        Me.viewLocation.Appearance.Preview.Options.UseForeColor = True
        Me.viewLocation.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.viewLocation.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.viewLocation.Appearance.Row.Options.UseBackColor = True
        Me.viewLocation.Appearance.Row.Options.UseForeColor = True
        Me.viewLocation.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.viewLocation.Appearance.RowSeparator.Options.UseBackColor = True
        Me.viewLocation.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.viewLocation.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.viewLocation.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewLocation.Appearance.SelectedRow.Options.UseForeColor = True
        Me.viewLocation.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.viewLocation.Appearance.TopNewRow.Options.UseBackColor = True
        Me.viewLocation.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.viewLocation.Appearance.VertLine.Options.UseBackColor = True
        Me.viewLocation.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn12, Me.GridColumn13, Me.GridColumn18})
        Me.viewLocation.GridControl = Me.grdLocation
        Me.viewLocation.Name = "viewLocation"
        Me.viewLocation.OptionsBehavior.Editable = False
        Me.viewLocation.OptionsCustomization.AllowColumnMoving = False
        Me.viewLocation.OptionsMenu.EnableColumnMenu = False
        Me.viewLocation.OptionsMenu.EnableFooterMenu = False
        Me.viewLocation.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewLocation.OptionsView.EnableAppearanceEvenRow = True
        Me.viewLocation.OptionsView.ShowGroupPanel = False
        Me.viewLocation.OptionsView.ShowIndicator = False
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Location"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 0
        Me.GridColumn12.Width = 355
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Essential/Preffered"
        Me.GridColumn13.ColumnEdit = Me.rptLocationEss
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 1
        Me.GridColumn13.Width = 121
        '
        'rptLocationEss
        '
        Me.rptLocationEss.AutoHeight = False
        Me.rptLocationEss.Name = "rptLocationEss"
        Me.rptLocationEss.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "CODE"
        Me.GridColumn18.Name = "GridColumn18"
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.grdPosLvl)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(427, 281)
        Me.XtraTabPage7.Text = "Position Levels"
        '
        'grdPosLvl
        '
        Me.grdPosLvl.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdPosLvl.EmbeddedNavigator
        '
        Me.grdPosLvl.EmbeddedNavigator.Name = ""
        Me.grdPosLvl.Location = New System.Drawing.Point(0, 0)
        Me.grdPosLvl.MainView = Me.gvPosLvl
        Me.grdPosLvl.Name = "grdPosLvl"
        Me.grdPosLvl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptPoslvl})
        Me.grdPosLvl.Size = New System.Drawing.Size(427, 281)
        Me.grdPosLvl.TabIndex = 12
        Me.grdPosLvl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvPosLvl})
        '
        'gvPosLvl
        '
        Me.gvPosLvl.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.gvPosLvl.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvPosLvl.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.gvPosLvl.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.gvPosLvl.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gvPosLvl.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.gvPosLvl.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvPosLvl.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.gvPosLvl.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvPosLvl.Appearance.Empty.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.EvenRow.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.gvPosLvl.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvPosLvl.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.gvPosLvl.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.gvPosLvl.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.gvPosLvl.Appearance.FilterPanel.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.FilterPanel.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.gvPosLvl.Appearance.FixedLine.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.gvPosLvl.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.gvPosLvl.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvPosLvl.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.gvPosLvl.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvPosLvl.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvPosLvl.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.gvPosLvl.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.gvPosLvl.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.GroupButton.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.GroupButton.Options.UseBorderColor = True
        Me.gvPosLvl.Appearance.GroupButton.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.gvPosLvl.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.gvPosLvl.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvPosLvl.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.gvPosLvl.Appearance.GroupFooter.Options.UseFont = True
        Me.gvPosLvl.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.gvPosLvl.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.GroupPanel.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.GroupPanel.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.gvPosLvl.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.gvPosLvl.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvPosLvl.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.GroupRow.Options.UseBorderColor = True
        Me.gvPosLvl.Appearance.GroupRow.Options.UseFont = True
        Me.gvPosLvl.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.gvPosLvl.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.gvPosLvl.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvPosLvl.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvPosLvl.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.gvPosLvl.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.gvPosLvl.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.gvPosLvl.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.gvPosLvl.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.gvPosLvl.Appearance.Preview.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.Preview.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvPosLvl.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvPosLvl.Appearance.Row.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.Row.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.gvPosLvl.Appearance.RowSeparator.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.gvPosLvl.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.gvPosLvl.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvPosLvl.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.gvPosLvl.Appearance.TopNewRow.Options.UseBackColor = True
        Me.gvPosLvl.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.gvPosLvl.Appearance.VertLine.Options.UseBackColor = True
        Me.gvPosLvl.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn6, Me.GridColumn8, Me.GridColumn11})
        Me.gvPosLvl.GridControl = Me.grdPosLvl
        Me.gvPosLvl.Name = "gvPosLvl"
        Me.gvPosLvl.OptionsBehavior.Editable = False
        Me.gvPosLvl.OptionsCustomization.AllowColumnMoving = False
        Me.gvPosLvl.OptionsMenu.EnableColumnMenu = False
        Me.gvPosLvl.OptionsMenu.EnableFooterMenu = False
        Me.gvPosLvl.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvPosLvl.OptionsView.EnableAppearanceEvenRow = True
        Me.gvPosLvl.OptionsView.ShowGroupPanel = False
        Me.gvPosLvl.OptionsView.ShowIndicator = False
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Position Level"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 0
        Me.GridColumn6.Width = 355
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Essential/Preffered"
        Me.GridColumn8.ColumnEdit = Me.rptPoslvl
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 1
        Me.GridColumn8.Width = 121
        '
        'rptPoslvl
        '
        Me.rptPoslvl.AutoHeight = False
        Me.rptPoslvl.Name = "rptPoslvl"
        Me.rptPoslvl.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "CODE"
        Me.GridColumn11.Name = "GridColumn11"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.txtSkill)
        Me.GroupControl6.Controls.Add(Me.rdoSkills)
        Me.GroupControl6.Location = New System.Drawing.Point(5, 132)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(260, 110)
        Me.GroupControl6.TabIndex = 1
        Me.GroupControl6.Text = "Skills/Expertise Area"
        '
        'txtSkill
        '
        Me.txtSkill.Location = New System.Drawing.Point(6, 25)
        Me.txtSkill.Name = "txtSkill"
        Me.txtSkill.Size = New System.Drawing.Size(248, 42)
        Me.txtSkill.TabIndex = 0
        '
        'rdoSkills
        '
        Me.rdoSkills.Location = New System.Drawing.Point(6, 74)
        Me.rdoSkills.Name = "rdoSkills"
        Me.rdoSkills.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdoSkills.Properties.Appearance.Options.UseBackColor = True
        Me.rdoSkills.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdoSkills.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All words"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Any word"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Exact phrase")})
        Me.rdoSkills.Size = New System.Drawing.Size(248, 30)
        Me.rdoSkills.TabIndex = 1
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.txtCurrentSalaryMax)
        Me.GroupControl7.Controls.Add(Me.txtCurrentSalaryMin)
        Me.GroupControl7.Controls.Add(Me.Label5)
        Me.GroupControl7.Controls.Add(Me.Label1)
        Me.GroupControl7.Controls.Add(Me.txtExpectedSalayMax)
        Me.GroupControl7.Controls.Add(Me.txtExpectedSalaryMin)
        Me.GroupControl7.Controls.Add(Me.txtExpMax)
        Me.GroupControl7.Controls.Add(Me.Label3)
        Me.GroupControl7.Controls.Add(Me.Label2)
        Me.GroupControl7.Controls.Add(Me.Label4)
        Me.GroupControl7.Controls.Add(Me.txtExpMin)
        Me.GroupControl7.Location = New System.Drawing.Point(5, 253)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(260, 110)
        Me.GroupControl7.TabIndex = 2
        Me.GroupControl7.Text = "Experience/Salary"
        '
        'txtCurrentSalaryMax
        '
        Me.txtCurrentSalaryMax.Location = New System.Drawing.Point(177, 84)
        Me.txtCurrentSalaryMax.Name = "txtCurrentSalaryMax"
        Me.txtCurrentSalaryMax.Properties.Mask.EditMask = "\d?\d?\d?\d?\d?\d?\d?\d?\.\d?\d?"
        Me.txtCurrentSalaryMax.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCurrentSalaryMax.Size = New System.Drawing.Size(75, 20)
        Me.txtCurrentSalaryMax.TabIndex = 8
        '
        'txtCurrentSalaryMin
        '
        Me.txtCurrentSalaryMin.Location = New System.Drawing.Point(98, 84)
        Me.txtCurrentSalaryMin.Name = "txtCurrentSalaryMin"
        Me.txtCurrentSalaryMin.Properties.Mask.EditMask = "\d?\d?\d?\d?\d?\d?\d?\d?\.\d?\d?"
        Me.txtCurrentSalaryMin.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtCurrentSalaryMin.Size = New System.Drawing.Size(75, 20)
        Me.txtCurrentSalaryMin.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(14, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Current Salary:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(177, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 20)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Max."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExpectedSalayMax
        '
        Me.txtExpectedSalayMax.Location = New System.Drawing.Point(177, 62)
        Me.txtExpectedSalayMax.Name = "txtExpectedSalayMax"
        Me.txtExpectedSalayMax.Properties.Mask.EditMask = "\d?\d?\d?\d?\d?\d?\d?\d?\.\d?\d?"
        Me.txtExpectedSalayMax.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtExpectedSalayMax.Size = New System.Drawing.Size(75, 20)
        Me.txtExpectedSalayMax.TabIndex = 5
        '
        'txtExpectedSalaryMin
        '
        Me.txtExpectedSalaryMin.Location = New System.Drawing.Point(98, 62)
        Me.txtExpectedSalaryMin.Name = "txtExpectedSalaryMin"
        Me.txtExpectedSalaryMin.Properties.Mask.EditMask = "\d?\d?\d?\d?\d?\d?\d?\d?\.\d?\d?"
        Me.txtExpectedSalaryMin.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtExpectedSalaryMin.Size = New System.Drawing.Size(75, 20)
        Me.txtExpectedSalaryMin.TabIndex = 4
        '
        'txtExpMax
        '
        Me.txtExpMax.Location = New System.Drawing.Point(177, 40)
        Me.txtExpMax.Name = "txtExpMax"
        Me.txtExpMax.Properties.Mask.EditMask = "\d?\d?\.\d?\d?"
        Me.txtExpMax.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtExpMax.Size = New System.Drawing.Size(75, 20)
        Me.txtExpMax.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Expected Salary:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(555, 375)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(75, 25)
        Me.cmdSearch.TabIndex = 3
        Me.cmdSearch.Text = "Search"
        '
        'cmdShortlist
        '
        Me.cmdShortlist.Image = CType(resources.GetObject("cmdShortlist.Image"), System.Drawing.Image)
        Me.cmdShortlist.Location = New System.Drawing.Point(343, 72)
        Me.cmdShortlist.Name = "cmdShortlist"
        Me.cmdShortlist.Size = New System.Drawing.Size(32, 32)
        Me.cmdShortlist.TabIndex = 1
        '
        'cmdShortlistRemove
        '
        Me.cmdShortlistRemove.Image = CType(resources.GetObject("cmdShortlistRemove.Image"), System.Drawing.Image)
        Me.cmdShortlistRemove.Location = New System.Drawing.Point(343, 112)
        Me.cmdShortlistRemove.Name = "cmdShortlistRemove"
        Me.cmdShortlistRemove.Size = New System.Drawing.Size(32, 30)
        Me.cmdShortlistRemove.TabIndex = 2
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Qualification"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 319
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Essential"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 61
        '
        'xtratabSearchCriteria
        '
        Me.xtratabSearchCriteria.Location = New System.Drawing.Point(6, 8)
        Me.xtratabSearchCriteria.Name = "xtratabSearchCriteria"
        Me.xtratabSearchCriteria.SelectedTabPage = Me.XtraTabPage6
        Me.xtratabSearchCriteria.Size = New System.Drawing.Size(727, 440)
        Me.xtratabSearchCriteria.TabIndex = 0
        Me.xtratabSearchCriteria.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6})
        Me.xtratabSearchCriteria.Text = "XtraTabControl2"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.chkPreviewCV)
        Me.XtraTabPage6.Controls.Add(Me.cmdCancel)
        Me.XtraTabPage6.Controls.Add(Me.cmdSave)
        Me.XtraTabPage6.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage6.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage6.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage6.Controls.Add(Me.cmdShortlist)
        Me.XtraTabPage6.Controls.Add(Me.cmdShortlistRemove)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(718, 410)
        Me.XtraTabPage6.Tag = "SearchCriteria"
        Me.XtraTabPage6.Text = "Search Results"
        '
        'chkPreviewCV
        '
        Me.chkPreviewCV.Location = New System.Drawing.Point(6, 376)
        Me.chkPreviewCV.Name = "chkPreviewCV"
        Me.chkPreviewCV.Properties.Caption = "View Resume"
        Me.chkPreviewCV.Size = New System.Drawing.Size(88, 19)
        Me.chkPreviewCV.TabIndex = 6
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(637, 375)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(555, 375)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.lblResumeNot)
        Me.GroupControl1.Controls.Add(Me.rtfResumeShow)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 200)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(706, 168)
        Me.GroupControl1.TabIndex = 37
        Me.GroupControl1.Text = "Resume"
        '
        'lblResumeNot
        '
        Me.lblResumeNot.BackColor = System.Drawing.Color.White
        Me.lblResumeNot.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResumeNot.Location = New System.Drawing.Point(224, 72)
        Me.lblResumeNot.Name = "lblResumeNot"
        Me.lblResumeNot.Size = New System.Drawing.Size(320, 48)
        Me.lblResumeNot.TabIndex = 22
        Me.lblResumeNot.Text = "Resume not available"
        Me.lblResumeNot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblResumeNot.Visible = False
        '
        'rtfResumeShow
        '
        Me.rtfResumeShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfResumeShow.Location = New System.Drawing.Point(2, 20)
        Me.rtfResumeShow.Name = "rtfResumeShow"
        Me.rtfResumeShow.ReadOnly = True
        Me.rtfResumeShow.Size = New System.Drawing.Size(702, 146)
        Me.rtfResumeShow.TabIndex = 0
        Me.rtfResumeShow.Text = ""
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage5.Controls.Add(Me.chkSearchAvailableCand)
        Me.XtraTabPage5.Controls.Add(Me.cmdReset)
        Me.XtraTabPage5.Controls.Add(Me.cmdSearchCancel)
        Me.XtraTabPage5.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage5.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage5.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage5.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage5.Controls.Add(Me.cmdSearch)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(718, 410)
        Me.XtraTabPage5.Tag = "SearchResult"
        Me.XtraTabPage5.Text = "Search Criteria"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.Label7)
        Me.PanelControl1.Controls.Add(Me.Label6)
        Me.PanelControl1.Controls.Add(Me.RadioGroup1)
        Me.PanelControl1.Location = New System.Drawing.Point(272, 331)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(440, 32)
        Me.PanelControl1.TabIndex = 41
        Me.PanelControl1.Text = "PanelControl1"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(304, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 20)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "matching criteria"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(-4, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(204, 20)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Search result should be based on:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(208, 6)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup1.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup1.Properties.Columns = 2
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Any")})
        Me.RadioGroup1.Size = New System.Drawing.Size(95, 20)
        Me.RadioGroup1.TabIndex = 44
        '
        'chkSearchAvailableCand
        '
        Me.chkSearchAvailableCand.Location = New System.Drawing.Point(278, 378)
        Me.chkSearchAvailableCand.Name = "chkSearchAvailableCand"
        Me.chkSearchAvailableCand.Properties.Caption = "Include unavailable candidates"
        Me.chkSearchAvailableCand.Size = New System.Drawing.Size(168, 19)
        Me.chkSearchAvailableCand.TabIndex = 40
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(5, 375)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(64, 25)
        Me.cmdReset.TabIndex = 39
        Me.cmdReset.Text = "&Reset"
        '
        'cmdSearchCancel
        '
        Me.cmdSearchCancel.Location = New System.Drawing.Point(637, 375)
        Me.cmdSearchCancel.Name = "cmdSearchCancel"
        Me.cmdSearchCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdSearchCancel.TabIndex = 4
        Me.cmdSearchCancel.Text = "Cancel"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.xtratabCriteria)
        Me.GroupControl5.Location = New System.Drawing.Point(272, 12)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.ShowCaption = False
        Me.GroupControl5.Size = New System.Drawing.Size(440, 315)
        Me.GroupControl5.TabIndex = 30
        Me.GroupControl5.Text = "GroupControl5"
        '
        'frmMatchCand
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(738, 456)
        Me.Controls.Add(Me.xtratabSearchCriteria)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMatchCand"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Match Candidates"
        CType(Me.txtExpMin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoKeywords.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.txtKeyword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.grdSearchCandidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewSearchCandidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptchkSearchCand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.grdShortlisted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewShortlisted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptchkMatchCand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtratabCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtratabCriteria.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.grdQualification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewQualification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptQualiEss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.grdMajorsubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewMajorSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptMajorSubjectEss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.grdIndustryType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewIndustryType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptIndustryTypeEss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.grdLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptLocationEss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage7.ResumeLayout(False)
        CType(Me.grdPosLvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvPosLvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptPoslvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.txtSkill.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoSkills.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.txtCurrentSalaryMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentSalaryMin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpectedSalayMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpectedSalaryMin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtratabSearchCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtratabSearchCriteria.ResumeLayout(False)
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.chkPreviewCV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSearchAvailableCand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
