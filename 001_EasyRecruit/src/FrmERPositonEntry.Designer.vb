Partial Public Class FrmERPositonEntry
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage10 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabControl3 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage11 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grdQual As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvQual As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Rescheckqual As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents XtraTabPage12 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grdSub As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvSub As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RescheckSub As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents XtraTabPage13 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grdIndu As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvIndu As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RescheckIndu As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents XtraTabPage14 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl14 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grdLoc As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLoc As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RescheckLoc As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents txtFlatAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbPertype As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtPerAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rgb_perFlat As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tbRequirement As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtClName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtContactPer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpReqdate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtPositionLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLocation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstWorkType As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents spNoPos As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtJobTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMinEXp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMaxExp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpTentativeDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPosStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtSalary As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbPerAnnum As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents memSearch As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents memReqSkills As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents tbOtherReq As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmERPositonEntry))
        Me.tbRequirement = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtClName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtContactPer = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.dtpReqdate = New DevExpress.XtraEditors.DateEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtPositionLevel = New DevExpress.XtraEditors.TextEdit
        Me.txtLocation = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.lstWorkType = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.spNoPos = New DevExpress.XtraEditors.SpinEdit
        Me.txtJobTitle = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtMinEXp = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.txtMaxExp = New DevExpress.XtraEditors.TextEdit
        Me.dtpTentativeDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.cmbPosStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtSalary = New DevExpress.XtraEditors.TextEdit
        Me.cmbPerAnnum = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.memSearch = New DevExpress.XtraEditors.MemoEdit
        Me.memReqSkills = New DevExpress.XtraEditors.MemoEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.tbOtherReq = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.grdQual = New DevExpress.XtraGrid.GridControl
        Me.gvQual = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Rescheckqual = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.grdSub = New DevExpress.XtraGrid.GridControl
        Me.gvSub = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RescheckSub = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl
        Me.grdIndu = New DevExpress.XtraGrid.GridControl
        Me.gvIndu = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RescheckIndu = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl
        Me.grdLoc = New DevExpress.XtraGrid.GridControl
        Me.gvLoc = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RescheckLoc = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage
        Me.txtFlatAmount = New DevExpress.XtraEditors.TextEdit
        Me.cmbPertype = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtPerAmount = New DevExpress.XtraEditors.TextEdit
        Me.rgb_perFlat = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.tbRequirement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbRequirement.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtClName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpReqdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtPositionLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.lstWorkType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spNoPos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinEXp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxExp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTentativeDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPosStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPerAnnum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memReqSkills.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.tbOtherReq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbOtherReq.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.grdQual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvQual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rescheckqual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.grdSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RescheckSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl11.SuspendLayout()
        CType(Me.grdIndu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvIndu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RescheckIndu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl14.SuspendLayout()
        CType(Me.grdLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RescheckLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage7.SuspendLayout()
        CType(Me.txtFlatAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPertype.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPerAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgb_perFlat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbRequirement
        '
        Me.tbRequirement.Location = New System.Drawing.Point(6, 4)
        Me.tbRequirement.Name = "tbRequirement"
        Me.tbRequirement.SelectedTabPage = Me.XtraTabPage1
        Me.tbRequirement.Size = New System.Drawing.Size(538, 428)
        Me.tbRequirement.TabIndex = 0
        Me.tbRequirement.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage7})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(529, 398)
        Me.XtraTabPage1.Text = "Vacancy Details"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.txtClName)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.txtContactPer)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.dtpReqdate)
        Me.GroupControl1.Location = New System.Drawing.Point(4, 8)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(520, 81)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Client Information "
        '
        'txtClName
        '
        Me.txtClName.EnterMoveNextControl = True
        Me.txtClName.Location = New System.Drawing.Point(101, 27)
        Me.txtClName.Name = "txtClName"
        Me.txtClName.Properties.Name = "fProperties"
        Me.txtClName.Properties.ReadOnly = True
        Me.txtClName.Size = New System.Drawing.Size(234, 20)
        Me.txtClName.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl1.Location = New System.Drawing.Point(12, 27)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "*Client Name:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl2.Location = New System.Drawing.Point(13, 50)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(84, 20)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "*Contact Person:"
        '
        'txtContactPer
        '
        Me.txtContactPer.EnterMoveNextControl = True
        Me.txtContactPer.Location = New System.Drawing.Point(101, 50)
        Me.txtContactPer.Name = "txtContactPer"
        Me.txtContactPer.Properties.Name = "fProperties"
        Me.txtContactPer.Properties.ReadOnly = True
        Me.txtContactPer.Size = New System.Drawing.Size(234, 20)
        Me.txtContactPer.TabIndex = 1
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl14.Location = New System.Drawing.Point(340, 27)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl14.TabIndex = 4
        Me.LabelControl14.Text = "Request Date:"
        '
        'dtpReqdate
        '
        Me.dtpReqdate.EditValue = New Date(2006, 12, 2, 16, 30, 38, 500)
        Me.dtpReqdate.Location = New System.Drawing.Point(414, 27)
        Me.dtpReqdate.Name = "dtpReqdate"
        Me.dtpReqdate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpReqdate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpReqdate.Size = New System.Drawing.Size(98, 20)
        Me.dtpReqdate.TabIndex = 2
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.txtPositionLevel)
        Me.GroupControl2.Controls.Add(Me.txtLocation)
        Me.GroupControl2.Controls.Add(Me.GroupControl3)
        Me.GroupControl2.Controls.Add(Me.spNoPos)
        Me.GroupControl2.Controls.Add(Me.txtJobTitle)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Controls.Add(Me.txtMinEXp)
        Me.GroupControl2.Controls.Add(Me.LabelControl17)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.txtMaxExp)
        Me.GroupControl2.Controls.Add(Me.dtpTentativeDate)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.cmbPosStatus)
        Me.GroupControl2.Controls.Add(Me.txtSalary)
        Me.GroupControl2.Controls.Add(Me.cmbPerAnnum)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Controls.Add(Me.LabelControl15)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.memSearch)
        Me.GroupControl2.Controls.Add(Me.memReqSkills)
        Me.GroupControl2.Location = New System.Drawing.Point(4, 96)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(520, 296)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Vacancy Information"
        '
        'txtPositionLevel
        '
        Me.txtPositionLevel.EnterMoveNextControl = True
        Me.txtPositionLevel.Location = New System.Drawing.Point(101, 53)
        Me.txtPositionLevel.Name = "txtPositionLevel"
        Me.txtPositionLevel.Properties.Name = "fProperties"
        Me.txtPositionLevel.Properties.ReadOnly = True
        Me.txtPositionLevel.Size = New System.Drawing.Size(195, 20)
        Me.txtPositionLevel.TabIndex = 2
        '
        'txtLocation
        '
        Me.txtLocation.EditValue = ""
        Me.txtLocation.EnterMoveNextControl = True
        Me.txtLocation.Location = New System.Drawing.Point(101, 78)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Properties.Name = "fProperties"
        Me.txtLocation.Properties.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(195, 20)
        Me.txtLocation.TabIndex = 3
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.lstWorkType)
        Me.GroupControl3.Location = New System.Drawing.Point(328, 53)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(180, 71)
        Me.GroupControl3.TabIndex = 6
        Me.GroupControl3.Text = "* Job Type"
        '
        'lstWorkType
        '
        Me.lstWorkType.CheckOnClick = True
        Me.lstWorkType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstWorkType.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Contract"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Part Time"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Permanent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Freelance")})
        Me.lstWorkType.Location = New System.Drawing.Point(2, 20)
        Me.lstWorkType.MultiColumn = True
        Me.lstWorkType.Name = "lstWorkType"
        Me.lstWorkType.Size = New System.Drawing.Size(176, 49)
        Me.lstWorkType.TabIndex = 0
        '
        'spNoPos
        '
        Me.spNoPos.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spNoPos.Location = New System.Drawing.Point(100, 128)
        Me.spNoPos.Name = "spNoPos"
        Me.spNoPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spNoPos.Properties.MaxLength = 3
        Me.spNoPos.Properties.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.spNoPos.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spNoPos.Size = New System.Drawing.Size(72, 20)
        Me.spNoPos.TabIndex = 7
        '
        'txtJobTitle
        '
        Me.txtJobTitle.Location = New System.Drawing.Point(101, 28)
        Me.txtJobTitle.Name = "txtJobTitle"
        Me.txtJobTitle.Properties.MaxLength = 50
        Me.txtJobTitle.Size = New System.Drawing.Size(195, 20)
        Me.txtJobTitle.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl3.Location = New System.Drawing.Point(7, 28)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "*Job Title:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl4.Location = New System.Drawing.Point(7, 53)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "*Position Level:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl5.Location = New System.Drawing.Point(7, 78)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "*Location:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl6.Location = New System.Drawing.Point(7, 128)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl6.TabIndex = 12
        Me.LabelControl6.Text = "No of Vacancies:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl8.Location = New System.Drawing.Point(7, 153)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl8.TabIndex = 14
        Me.LabelControl8.Text = "Minimum Exp:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl9.Location = New System.Drawing.Point(488, 153)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(16, 20)
        Me.LabelControl9.TabIndex = 19
        Me.LabelControl9.Text = "yrs"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl10.Location = New System.Drawing.Point(7, 176)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl10.TabIndex = 20
        Me.LabelControl10.Text = "Search Keywords :"
        '
        'LabelControl11
        '
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl11.Location = New System.Drawing.Point(48, 332)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl11.TabIndex = 0
        '
        'txtMinEXp
        '
        Me.txtMinEXp.EditValue = ""
        Me.txtMinEXp.Location = New System.Drawing.Point(100, 153)
        Me.txtMinEXp.Name = "txtMinEXp"
        Me.txtMinEXp.Properties.Mask.EditMask = "\d?\d?"
        Me.txtMinEXp.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtMinEXp.Properties.MaxLength = 2
        Me.txtMinEXp.Size = New System.Drawing.Size(116, 20)
        Me.txtMinEXp.TabIndex = 8
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl17.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl17.Location = New System.Drawing.Point(219, 153)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(21, 20)
        Me.LabelControl17.TabIndex = 16
        Me.LabelControl17.Text = "yrs"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl18.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl18.Location = New System.Drawing.Point(303, 153)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(72, 20)
        Me.LabelControl18.TabIndex = 17
        Me.LabelControl18.Text = "Maximum  Exp:"
        '
        'txtMaxExp
        '
        Me.txtMaxExp.EditValue = ""
        Me.txtMaxExp.Location = New System.Drawing.Point(379, 153)
        Me.txtMaxExp.Name = "txtMaxExp"
        Me.txtMaxExp.Properties.Mask.EditMask = "\d?\d?"
        Me.txtMaxExp.Properties.Mask.IgnoreMaskBlank = False
        Me.txtMaxExp.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtMaxExp.Properties.Mask.ShowPlaceHolders = False
        Me.txtMaxExp.Properties.MaxLength = 2
        Me.txtMaxExp.Size = New System.Drawing.Size(104, 20)
        Me.txtMaxExp.TabIndex = 9
        '
        'dtpTentativeDate
        '
        Me.dtpTentativeDate.EditValue = New Date(2006, 12, 2, 16, 30, 47, 281)
        Me.dtpTentativeDate.Location = New System.Drawing.Point(412, 28)
        Me.dtpTentativeDate.Name = "dtpTentativeDate"
        Me.dtpTentativeDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpTentativeDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTentativeDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpTentativeDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpTentativeDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpTentativeDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpTentativeDate.Size = New System.Drawing.Size(98, 20)
        Me.dtpTentativeDate.TabIndex = 1
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl13.Location = New System.Drawing.Point(7, 268)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl13.TabIndex = 24
        Me.LabelControl13.Text = "Position Status :"
        '
        'cmbPosStatus
        '
        Me.cmbPosStatus.Enabled = False
        Me.cmbPosStatus.Location = New System.Drawing.Point(100, 268)
        Me.cmbPosStatus.Name = "cmbPosStatus"
        Me.cmbPosStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, DevExpress.Utils.HorzAlignment.Center, CType(Nothing, System.Drawing.Image))})
        Me.cmbPosStatus.Properties.Items.AddRange(New Object() {"Still Vacant", "Closed"})
        Me.cmbPosStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPosStatus.Size = New System.Drawing.Size(116, 20)
        Me.cmbPosStatus.TabIndex = 12
        '
        'txtSalary
        '
        Me.txtSalary.Location = New System.Drawing.Point(100, 103)
        Me.txtSalary.Name = "txtSalary"
        Me.txtSalary.Properties.Mask.IgnoreMaskBlank = False
        Me.txtSalary.Properties.Mask.ShowPlaceHolders = False
        Me.txtSalary.Properties.MaxLength = 10
        Me.txtSalary.Size = New System.Drawing.Size(116, 20)
        Me.txtSalary.TabIndex = 4
        '
        'cmbPerAnnum
        '
        Me.cmbPerAnnum.EditValue = "Per Annum"
        Me.cmbPerAnnum.Location = New System.Drawing.Point(220, 103)
        Me.cmbPerAnnum.Name = "cmbPerAnnum"
        Me.cmbPerAnnum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPerAnnum.Properties.Items.AddRange(New Object() {"Per Annum", "Per Month", "Per Week", "Per Hour"})
        Me.cmbPerAnnum.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPerAnnum.Size = New System.Drawing.Size(76, 20)
        Me.cmbPerAnnum.TabIndex = 5
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl12.Location = New System.Drawing.Point(7, 103)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl12.TabIndex = 8
        Me.LabelControl12.Text = "*Package/Salary:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl15.Location = New System.Drawing.Point(328, 28)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(79, 20)
        Me.LabelControl15.TabIndex = 2
        Me.LabelControl15.Text = "Tentative Date :"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl7.Location = New System.Drawing.Point(7, 220)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(90, 20)
        Me.LabelControl7.TabIndex = 22
        Me.LabelControl7.Text = "Required Skills :"
        '
        'memSearch
        '
        Me.memSearch.EditValue = ""
        Me.memSearch.Location = New System.Drawing.Point(100, 178)
        Me.memSearch.Name = "memSearch"
        Me.memSearch.Properties.MaxLength = 450
        Me.memSearch.Size = New System.Drawing.Size(408, 40)
        Me.memSearch.TabIndex = 10
        '
        'memReqSkills
        '
        Me.memReqSkills.EditValue = ""
        Me.memReqSkills.Location = New System.Drawing.Point(100, 223)
        Me.memReqSkills.Name = "memReqSkills"
        Me.memReqSkills.Properties.MaxLength = 450
        Me.memReqSkills.Size = New System.Drawing.Size(408, 40)
        Me.memReqSkills.TabIndex = 11
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.tbOtherReq)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(529, 398)
        Me.XtraTabPage2.Text = "Vacancy Criteria"
        '
        'tbOtherReq
        '
        Me.tbOtherReq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbOtherReq.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[True]
        Me.tbOtherReq.Location = New System.Drawing.Point(0, 0)
        Me.tbOtherReq.Name = "tbOtherReq"
        Me.tbOtherReq.SelectedTabPage = Me.XtraTabPage3
        Me.tbOtherReq.Size = New System.Drawing.Size(529, 398)
        Me.tbOtherReq.TabIndex = 0
        Me.tbOtherReq.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage6})
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(520, 368)
        Me.XtraTabPage3.Text = "         Qualifications"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.grdQual)
        Me.GroupControl5.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.ShowCaption = False
        Me.GroupControl5.Size = New System.Drawing.Size(516, 365)
        Me.GroupControl5.TabIndex = 0
        Me.GroupControl5.Text = "Qualifications"
        '
        'grdQual
        '
        Me.grdQual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdQual.EmbeddedNavigator.Name = ""
        Me.grdQual.Location = New System.Drawing.Point(2, 2)
        Me.grdQual.MainView = Me.gvQual
        Me.grdQual.Name = "grdQual"
        Me.grdQual.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.Rescheckqual})
        Me.grdQual.Size = New System.Drawing.Size(512, 361)
        Me.grdQual.TabIndex = 0
        Me.grdQual.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvQual})
        '
        'gvQual
        '
        Me.gvQual.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvQual.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvQual.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.gvQual.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.gvQual.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.gvQual.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvQual.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(213, Byte), CType(222, Byte), CType(183, Byte))
        Me.gvQual.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvQual.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvQual.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.gvQual.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.gvQual.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.gvQual.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvQual.Appearance.Empty.Options.UseBackColor = True
        Me.gvQual.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvQual.Appearance.EvenRow.Options.UseForeColor = True
        Me.gvQual.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvQual.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvQual.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.gvQual.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.gvQual.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.gvQual.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvQual.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.gvQual.Appearance.FilterPanel.Options.UseBackColor = True
        Me.gvQual.Appearance.FilterPanel.Options.UseForeColor = True
        Me.gvQual.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(128, Byte), CType(88, Byte))
        Me.gvQual.Appearance.FixedLine.Options.UseBackColor = True
        Me.gvQual.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.gvQual.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvQual.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvQual.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvQual.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvQual.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvQual.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvQual.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvQual.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvQual.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvQual.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvQual.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gvQual.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvQual.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvQual.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.GroupButton.Options.UseBackColor = True
        Me.gvQual.Appearance.GroupButton.Options.UseBorderColor = True
        Me.gvQual.Appearance.GroupButton.Options.UseForeColor = True
        Me.gvQual.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvQual.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvQual.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvQual.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvQual.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.gvQual.Appearance.GroupFooter.Options.UseFont = True
        Me.gvQual.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvQual.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvQual.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.GroupPanel.Options.UseBackColor = True
        Me.gvQual.Appearance.GroupPanel.Options.UseForeColor = True
        Me.gvQual.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvQual.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvQual.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvQual.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvQual.Appearance.GroupRow.Options.UseBorderColor = True
        Me.gvQual.Appearance.GroupRow.Options.UseFont = True
        Me.gvQual.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvQual.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvQual.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvQual.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvQual.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvQual.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvQual.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvQual.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(207, Byte), CType(170, Byte))
        Me.gvQual.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvQual.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvQual.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvQual.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(168, Byte), CType(128, Byte))
        Me.gvQual.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvQual.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(253, Byte), CType(247, Byte))
        Me.gvQual.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvQual.Appearance.Preview.Options.UseBackColor = True
        Me.gvQual.Appearance.Preview.Options.UseForeColor = True
        Me.gvQual.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvQual.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvQual.Appearance.Row.Options.UseBackColor = True
        Me.gvQual.Appearance.Row.Options.UseForeColor = True
        Me.gvQual.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.gvQual.Appearance.RowSeparator.Options.UseBackColor = True
        Me.gvQual.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(166, Byte), CType(178, Byte), CType(133, Byte))
        Me.gvQual.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.gvQual.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvQual.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvQual.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.gvQual.Appearance.TopNewRow.Options.UseBackColor = True
        Me.gvQual.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(160, Byte), CType(188, Byte))
        Me.gvQual.Appearance.VertLine.Options.UseBackColor = True
        Me.gvQual.GridControl = Me.grdQual
        Me.gvQual.Name = "gvQual"
        Me.gvQual.OptionsCustomization.AllowColumnMoving = False
        Me.gvQual.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gvQual.OptionsFilter.AllowFilterEditor = False
        Me.gvQual.OptionsFilter.AllowMRUFilterList = False
        Me.gvQual.OptionsMenu.EnableColumnMenu = False
        Me.gvQual.OptionsMenu.EnableFooterMenu = False
        Me.gvQual.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvQual.OptionsView.EnableAppearanceEvenRow = True
        Me.gvQual.OptionsView.ShowAutoFilterRow = True
        Me.gvQual.OptionsView.ShowGroupPanel = False
        Me.gvQual.OptionsView.ShowIndicator = False
        '
        'Rescheckqual
        '
        Me.Rescheckqual.AutoHeight = False
        Me.Rescheckqual.Name = "Rescheckqual"
        Me.Rescheckqual.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(520, 368)
        Me.XtraTabPage4.Text = "             Major Subjects"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.grdSub)
        Me.GroupControl7.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.ShowCaption = False
        Me.GroupControl7.Size = New System.Drawing.Size(516, 365)
        Me.GroupControl7.TabIndex = 1
        Me.GroupControl7.Text = "Major Subjects"
        '
        'grdSub
        '
        Me.grdSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSub.EmbeddedNavigator.Name = ""
        Me.grdSub.Location = New System.Drawing.Point(2, 2)
        Me.grdSub.MainView = Me.gvSub
        Me.grdSub.Name = "grdSub"
        Me.grdSub.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RescheckSub})
        Me.grdSub.Size = New System.Drawing.Size(512, 361)
        Me.grdSub.TabIndex = 6
        Me.grdSub.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSub})
        '
        'gvSub
        '
        Me.gvSub.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvSub.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvSub.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.gvSub.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.gvSub.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.gvSub.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvSub.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(213, Byte), CType(222, Byte), CType(183, Byte))
        Me.gvSub.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvSub.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvSub.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.gvSub.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.gvSub.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.gvSub.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvSub.Appearance.Empty.Options.UseBackColor = True
        Me.gvSub.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvSub.Appearance.EvenRow.Options.UseForeColor = True
        Me.gvSub.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvSub.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvSub.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.gvSub.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.gvSub.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.gvSub.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvSub.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.gvSub.Appearance.FilterPanel.Options.UseBackColor = True
        Me.gvSub.Appearance.FilterPanel.Options.UseForeColor = True
        Me.gvSub.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(128, Byte), CType(88, Byte))
        Me.gvSub.Appearance.FixedLine.Options.UseBackColor = True
        Me.gvSub.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.gvSub.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvSub.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvSub.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvSub.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvSub.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvSub.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvSub.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvSub.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvSub.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvSub.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvSub.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gvSub.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvSub.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvSub.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.GroupButton.Options.UseBackColor = True
        Me.gvSub.Appearance.GroupButton.Options.UseBorderColor = True
        Me.gvSub.Appearance.GroupButton.Options.UseForeColor = True
        Me.gvSub.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvSub.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvSub.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvSub.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvSub.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.gvSub.Appearance.GroupFooter.Options.UseFont = True
        Me.gvSub.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvSub.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvSub.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.GroupPanel.Options.UseBackColor = True
        Me.gvSub.Appearance.GroupPanel.Options.UseForeColor = True
        Me.gvSub.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvSub.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvSub.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvSub.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvSub.Appearance.GroupRow.Options.UseBorderColor = True
        Me.gvSub.Appearance.GroupRow.Options.UseFont = True
        Me.gvSub.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvSub.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvSub.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvSub.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvSub.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvSub.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvSub.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvSub.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(207, Byte), CType(170, Byte))
        Me.gvSub.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvSub.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvSub.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvSub.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(168, Byte), CType(128, Byte))
        Me.gvSub.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvSub.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(253, Byte), CType(247, Byte))
        Me.gvSub.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvSub.Appearance.Preview.Options.UseBackColor = True
        Me.gvSub.Appearance.Preview.Options.UseForeColor = True
        Me.gvSub.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvSub.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvSub.Appearance.Row.Options.UseBackColor = True
        Me.gvSub.Appearance.Row.Options.UseForeColor = True
        Me.gvSub.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.gvSub.Appearance.RowSeparator.Options.UseBackColor = True
        Me.gvSub.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(166, Byte), CType(178, Byte), CType(133, Byte))
        Me.gvSub.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.gvSub.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvSub.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvSub.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.gvSub.Appearance.TopNewRow.Options.UseBackColor = True
        Me.gvSub.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(160, Byte), CType(188, Byte))
        Me.gvSub.Appearance.VertLine.Options.UseBackColor = True
        Me.gvSub.GridControl = Me.grdSub
        Me.gvSub.Name = "gvSub"
        Me.gvSub.OptionsCustomization.AllowColumnMoving = False
        Me.gvSub.OptionsMenu.EnableColumnMenu = False
        Me.gvSub.OptionsMenu.EnableFooterMenu = False
        Me.gvSub.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvSub.OptionsView.EnableAppearanceEvenRow = True
        Me.gvSub.OptionsView.ShowAutoFilterRow = True
        Me.gvSub.OptionsView.ShowGroupPanel = False
        Me.gvSub.OptionsView.ShowIndicator = False
        '
        'RescheckSub
        '
        Me.RescheckSub.AutoHeight = False
        Me.RescheckSub.Name = "RescheckSub"
        Me.RescheckSub.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.GroupControl11)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(520, 368)
        Me.XtraTabPage5.Text = "        Industry Types"
        '
        'GroupControl11
        '
        Me.GroupControl11.Controls.Add(Me.grdIndu)
        Me.GroupControl11.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.ShowCaption = False
        Me.GroupControl11.Size = New System.Drawing.Size(516, 365)
        Me.GroupControl11.TabIndex = 7
        Me.GroupControl11.Text = "Industry Types"
        '
        'grdIndu
        '
        Me.grdIndu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdIndu.EmbeddedNavigator.Name = ""
        Me.grdIndu.Location = New System.Drawing.Point(2, 2)
        Me.grdIndu.MainView = Me.gvIndu
        Me.grdIndu.Name = "grdIndu"
        Me.grdIndu.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RescheckIndu})
        Me.grdIndu.Size = New System.Drawing.Size(512, 361)
        Me.grdIndu.TabIndex = 6
        Me.grdIndu.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvIndu})
        '
        'gvIndu
        '
        Me.gvIndu.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvIndu.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvIndu.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.gvIndu.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.gvIndu.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.gvIndu.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvIndu.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(213, Byte), CType(222, Byte), CType(183, Byte))
        Me.gvIndu.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvIndu.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvIndu.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.gvIndu.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.gvIndu.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.gvIndu.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvIndu.Appearance.Empty.Options.UseBackColor = True
        Me.gvIndu.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvIndu.Appearance.EvenRow.Options.UseForeColor = True
        Me.gvIndu.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvIndu.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvIndu.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.gvIndu.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.gvIndu.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.gvIndu.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvIndu.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.gvIndu.Appearance.FilterPanel.Options.UseBackColor = True
        Me.gvIndu.Appearance.FilterPanel.Options.UseForeColor = True
        Me.gvIndu.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(128, Byte), CType(88, Byte))
        Me.gvIndu.Appearance.FixedLine.Options.UseBackColor = True
        Me.gvIndu.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.gvIndu.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvIndu.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvIndu.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvIndu.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvIndu.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvIndu.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvIndu.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvIndu.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvIndu.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvIndu.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvIndu.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gvIndu.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvIndu.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvIndu.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.GroupButton.Options.UseBackColor = True
        Me.gvIndu.Appearance.GroupButton.Options.UseBorderColor = True
        Me.gvIndu.Appearance.GroupButton.Options.UseForeColor = True
        Me.gvIndu.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvIndu.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvIndu.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvIndu.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvIndu.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.gvIndu.Appearance.GroupFooter.Options.UseFont = True
        Me.gvIndu.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvIndu.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvIndu.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.GroupPanel.Options.UseBackColor = True
        Me.gvIndu.Appearance.GroupPanel.Options.UseForeColor = True
        Me.gvIndu.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvIndu.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvIndu.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvIndu.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvIndu.Appearance.GroupRow.Options.UseBorderColor = True
        Me.gvIndu.Appearance.GroupRow.Options.UseFont = True
        Me.gvIndu.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvIndu.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvIndu.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvIndu.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvIndu.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvIndu.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvIndu.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvIndu.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(207, Byte), CType(170, Byte))
        Me.gvIndu.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvIndu.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvIndu.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvIndu.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(168, Byte), CType(128, Byte))
        Me.gvIndu.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvIndu.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(253, Byte), CType(247, Byte))
        Me.gvIndu.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvIndu.Appearance.Preview.Options.UseBackColor = True
        Me.gvIndu.Appearance.Preview.Options.UseForeColor = True
        Me.gvIndu.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvIndu.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvIndu.Appearance.Row.Options.UseBackColor = True
        Me.gvIndu.Appearance.Row.Options.UseForeColor = True
        Me.gvIndu.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.gvIndu.Appearance.RowSeparator.Options.UseBackColor = True
        Me.gvIndu.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(166, Byte), CType(178, Byte), CType(133, Byte))
        Me.gvIndu.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.gvIndu.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvIndu.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvIndu.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.gvIndu.Appearance.TopNewRow.Options.UseBackColor = True
        Me.gvIndu.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(160, Byte), CType(188, Byte))
        Me.gvIndu.Appearance.VertLine.Options.UseBackColor = True
        Me.gvIndu.GridControl = Me.grdIndu
        Me.gvIndu.Name = "gvIndu"
        Me.gvIndu.OptionsCustomization.AllowColumnMoving = False
        Me.gvIndu.OptionsMenu.EnableColumnMenu = False
        Me.gvIndu.OptionsMenu.EnableFooterMenu = False
        Me.gvIndu.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvIndu.OptionsView.EnableAppearanceEvenRow = True
        Me.gvIndu.OptionsView.ShowAutoFilterRow = True
        Me.gvIndu.OptionsView.ShowGroupPanel = False
        Me.gvIndu.OptionsView.ShowIndicator = False
        '
        'RescheckIndu
        '
        Me.RescheckIndu.AutoHeight = False
        Me.RescheckIndu.Name = "RescheckIndu"
        Me.RescheckIndu.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.GroupControl14)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(520, 368)
        Me.XtraTabPage6.Text = "          Locations"
        '
        'GroupControl14
        '
        Me.GroupControl14.Controls.Add(Me.grdLoc)
        Me.GroupControl14.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.ShowCaption = False
        Me.GroupControl14.Size = New System.Drawing.Size(516, 365)
        Me.GroupControl14.TabIndex = 7
        Me.GroupControl14.Text = "Locations"
        '
        'grdLoc
        '
        Me.grdLoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLoc.EmbeddedNavigator.Name = ""
        Me.grdLoc.Location = New System.Drawing.Point(2, 2)
        Me.grdLoc.MainView = Me.gvLoc
        Me.grdLoc.Name = "grdLoc"
        Me.grdLoc.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RescheckLoc})
        Me.grdLoc.Size = New System.Drawing.Size(512, 361)
        Me.grdLoc.TabIndex = 6
        Me.grdLoc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLoc})
        '
        'gvLoc
        '
        Me.gvLoc.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvLoc.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvLoc.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.gvLoc.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.gvLoc.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.gvLoc.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvLoc.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(213, Byte), CType(222, Byte), CType(183, Byte))
        Me.gvLoc.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.gvLoc.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvLoc.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.gvLoc.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.gvLoc.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.gvLoc.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvLoc.Appearance.Empty.Options.UseBackColor = True
        Me.gvLoc.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvLoc.Appearance.EvenRow.Options.UseForeColor = True
        Me.gvLoc.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvLoc.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvLoc.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.gvLoc.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.gvLoc.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.gvLoc.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvLoc.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.gvLoc.Appearance.FilterPanel.Options.UseBackColor = True
        Me.gvLoc.Appearance.FilterPanel.Options.UseForeColor = True
        Me.gvLoc.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(128, Byte), CType(88, Byte))
        Me.gvLoc.Appearance.FixedLine.Options.UseBackColor = True
        Me.gvLoc.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.gvLoc.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLoc.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLoc.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvLoc.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.gvLoc.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLoc.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLoc.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvLoc.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvLoc.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvLoc.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvLoc.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gvLoc.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvLoc.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvLoc.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.GroupButton.Options.UseBackColor = True
        Me.gvLoc.Appearance.GroupButton.Options.UseBorderColor = True
        Me.gvLoc.Appearance.GroupButton.Options.UseForeColor = True
        Me.gvLoc.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvLoc.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvLoc.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvLoc.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvLoc.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.gvLoc.Appearance.GroupFooter.Options.UseFont = True
        Me.gvLoc.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvLoc.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.gvLoc.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.GroupPanel.Options.UseBackColor = True
        Me.gvLoc.Appearance.GroupPanel.Options.UseForeColor = True
        Me.gvLoc.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvLoc.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.gvLoc.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.gvLoc.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvLoc.Appearance.GroupRow.Options.UseBorderColor = True
        Me.gvLoc.Appearance.GroupRow.Options.UseFont = True
        Me.gvLoc.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvLoc.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.gvLoc.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.gvLoc.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.gvLoc.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvLoc.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvLoc.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvLoc.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(207, Byte), CType(170, Byte))
        Me.gvLoc.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvLoc.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvLoc.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvLoc.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(168, Byte), CType(128, Byte))
        Me.gvLoc.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvLoc.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(253, Byte), CType(247, Byte))
        Me.gvLoc.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.gvLoc.Appearance.Preview.Options.UseBackColor = True
        Me.gvLoc.Appearance.Preview.Options.UseForeColor = True
        Me.gvLoc.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvLoc.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvLoc.Appearance.Row.Options.UseBackColor = True
        Me.gvLoc.Appearance.Row.Options.UseForeColor = True
        Me.gvLoc.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.gvLoc.Appearance.RowSeparator.Options.UseBackColor = True
        Me.gvLoc.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(166, Byte), CType(178, Byte), CType(133, Byte))
        Me.gvLoc.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.gvLoc.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLoc.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvLoc.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.gvLoc.Appearance.TopNewRow.Options.UseBackColor = True
        Me.gvLoc.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(160, Byte), CType(188, Byte))
        Me.gvLoc.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLoc.GridControl = Me.grdLoc
        Me.gvLoc.Name = "gvLoc"
        Me.gvLoc.OptionsCustomization.AllowColumnMoving = False
        Me.gvLoc.OptionsMenu.EnableColumnMenu = False
        Me.gvLoc.OptionsMenu.EnableFooterMenu = False
        Me.gvLoc.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvLoc.OptionsView.EnableAppearanceEvenRow = True
        Me.gvLoc.OptionsView.ShowAutoFilterRow = True
        Me.gvLoc.OptionsView.ShowGroupPanel = False
        Me.gvLoc.OptionsView.ShowIndicator = False
        '
        'RescheckLoc
        '
        Me.RescheckLoc.AutoHeight = False
        Me.RescheckLoc.Name = "RescheckLoc"
        Me.RescheckLoc.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.txtFlatAmount)
        Me.XtraTabPage7.Controls.Add(Me.cmbPertype)
        Me.XtraTabPage7.Controls.Add(Me.txtPerAmount)
        Me.XtraTabPage7.Controls.Add(Me.rgb_perFlat)
        Me.XtraTabPage7.Controls.Add(Me.LabelControl16)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(529, 398)
        Me.XtraTabPage7.Text = "Invoice Details"
        '
        'txtFlatAmount
        '
        Me.txtFlatAmount.Location = New System.Drawing.Point(192, 206)
        Me.txtFlatAmount.Name = "txtFlatAmount"
        Me.txtFlatAmount.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFlatAmount.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtFlatAmount.Properties.Mask.EditMask = "\d?\d?\d?\d?\d?\d?\d?"
        Me.txtFlatAmount.Properties.Mask.IgnoreMaskBlank = False
        Me.txtFlatAmount.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtFlatAmount.Properties.Mask.ShowPlaceHolders = False
        Me.txtFlatAmount.Properties.MaxLength = 5
        Me.txtFlatAmount.Size = New System.Drawing.Size(104, 20)
        Me.txtFlatAmount.TabIndex = 5
        '
        'cmbPertype
        '
        Me.cmbPertype.EditValue = "per annum salary"
        Me.cmbPertype.Location = New System.Drawing.Point(312, 182)
        Me.cmbPertype.Name = "cmbPertype"
        Me.cmbPertype.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPertype.Properties.Items.AddRange(New Object() {"per annum salary", "per month salary", "per week salary", "per hour salary"})
        Me.cmbPertype.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPertype.Size = New System.Drawing.Size(112, 20)
        Me.cmbPertype.TabIndex = 3
        '
        'txtPerAmount
        '
        Me.txtPerAmount.Location = New System.Drawing.Point(192, 182)
        Me.txtPerAmount.Name = "txtPerAmount"
        Me.txtPerAmount.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPerAmount.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPerAmount.Properties.Mask.EditMask = "\d?\d?\.\d?\d?"
        Me.txtPerAmount.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtPerAmount.Size = New System.Drawing.Size(104, 20)
        Me.txtPerAmount.TabIndex = 1
        '
        'rgb_perFlat
        '
        Me.rgb_perFlat.Location = New System.Drawing.Point(99, 176)
        Me.rgb_perFlat.Name = "rgb_perFlat"
        Me.rgb_perFlat.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgb_perFlat.Properties.Appearance.Options.UseBackColor = True
        Me.rgb_perFlat.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgb_perFlat.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Percentage"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Flat")})
        Me.rgb_perFlat.Size = New System.Drawing.Size(88, 56)
        Me.rgb_perFlat.TabIndex = 0
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(298, 184)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl16.TabIndex = 4
        Me.LabelControl16.Text = "%"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(381, 440)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "&Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(460, 440)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel"
        '
        'GridView1
        '
        Me.GridView1.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.GridView1.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView1.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView1.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView1.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView1.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.GridView1.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(213, Byte), CType(222, Byte), CType(183, Byte))
        Me.GridView1.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(254, Byte), CType(255, Byte), CType(244, Byte))
        Me.GridView1.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView1.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView1.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView1.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView1.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.Empty.Options.UseBackColor = True
        Me.GridView1.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView1.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView1.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.GridView1.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView1.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView1.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView1.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView1.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.GridView1.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(128, Byte), CType(88, Byte))
        Me.GridView1.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView1.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.GridView1.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView1.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.GridView1.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView1.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView1.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.GridView1.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.GridView1.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView1.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridView1.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.GridView1.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.GridView1.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView1.Appearance.GroupFooter.Options.UseFont = True
        Me.GridView1.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView1.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(139, Byte), CType(158, Byte), CType(126, Byte))
        Me.GridView1.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.GridView1.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(223, Byte), CType(230, Byte), CType(195, Byte))
        Me.GridView1.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView1.Appearance.GroupRow.Options.UseFont = True
        Me.GridView1.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView1.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(184, Byte), CType(199, Byte), CType(146, Byte))
        Me.GridView1.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(244, Byte), CType(247, Byte), CType(222, Byte))
        Me.GridView1.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(207, Byte), CType(170, Byte))
        Me.GridView1.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.GridView1.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView1.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView1.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(168, Byte), CType(128, Byte))
        Me.GridView1.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView1.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(252, Byte), CType(253, Byte), CType(247, Byte))
        Me.GridView1.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(147, Byte), CType(160, Byte), CType(112, Byte))
        Me.GridView1.Appearance.Preview.Options.UseBackColor = True
        Me.GridView1.Appearance.Preview.Options.UseForeColor = True
        Me.GridView1.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.Row.Options.UseBackColor = True
        Me.GridView1.Appearance.Row.Options.UseForeColor = True
        Me.GridView1.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView1.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(166, Byte), CType(178, Byte), CType(133, Byte))
        Me.GridView1.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView1.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView1.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridView1.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(136, Byte), CType(160, Byte), CType(188, Byte))
        Me.GridView1.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'FrmERPositonEntry
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(549, 471)
        Me.Controls.Add(Me.tbRequirement)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmERPositonEntry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vacancy"
        CType(Me.tbRequirement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbRequirement.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtClName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpReqdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.txtPositionLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.lstWorkType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spNoPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinEXp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxExp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTentativeDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPosStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPerAnnum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memReqSkills.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.tbOtherReq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbOtherReq.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.grdQual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvQual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rescheckqual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.grdSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RescheckSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        CType(Me.grdIndu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvIndu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RescheckIndu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        CType(Me.grdLoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RescheckLoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage7.ResumeLayout(False)
        CType(Me.txtFlatAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPertype.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPerAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgb_perFlat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
