<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientMain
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClientMain))
        Me.viewDetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.grdSelectedCandidates = New DevExpress.XtraGrid.GridControl
        Me.viewSelectedCanddiates = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblTotal = New System.Windows.Forms.Label
        Me.viewClient = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.grdClient = New DevExpress.XtraGrid.GridControl
        Me.mailhl = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.vgrdUser = New DevExpress.XtraVerticalGrid.VGridControl
        Me.hlWeb = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.hlmail = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.txtName = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtIndType = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtAdd1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtAdd2 = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtAdd3 = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtCity = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtState = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtCountry = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtPincode = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtEmail = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtPhone = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtFax = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.txtWebsite = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.grdContact = New DevExpress.XtraGrid.GridControl
        Me.viewContact = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.grdPositionlst = New DevExpress.XtraGrid.GridControl
        Me.viewPositionlst = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.barAdd = New DevExpress.XtraBars.BarButtonItem
        Me.barEdit = New DevExpress.XtraBars.BarButtonItem
        Me.barDelete = New DevExpress.XtraBars.BarButtonItem
        Me.barPrint = New DevExpress.XtraBars.BarButtonItem
        Me.cmdReset = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        CType(Me.viewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSelectedCandidates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewSelectedCanddiates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mailhl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.vgrdUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.grdContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.grdPositionlst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPositionlst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'viewDetail
        '
        Me.viewDetail.GridControl = Me.grdSelectedCandidates
        Me.viewDetail.Name = "viewDetail"
        Me.viewDetail.OptionsBehavior.Editable = False
        Me.viewDetail.OptionsView.ShowChildrenInGroupPanel = True
        Me.viewDetail.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewDetail.OptionsView.ShowGroupPanel = False
        '
        'grdSelectedCandidates
        '
        Me.grdSelectedCandidates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSelectedCandidates.EmbeddedNavigator.Name = ""
        GridLevelNode1.LevelTemplate = Me.viewDetail
        GridLevelNode1.RelationName = "levHistory"
        Me.grdSelectedCandidates.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grdSelectedCandidates.Location = New System.Drawing.Point(0, 0)
        Me.grdSelectedCandidates.MainView = Me.viewSelectedCanddiates
        Me.grdSelectedCandidates.Name = "grdSelectedCandidates"
        Me.grdSelectedCandidates.Size = New System.Drawing.Size(795, 154)
        Me.grdSelectedCandidates.TabIndex = 1
        Me.grdSelectedCandidates.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewSelectedCanddiates, Me.viewDetail})
        '
        'viewSelectedCanddiates
        '
        Me.viewSelectedCanddiates.GridControl = Me.grdSelectedCandidates
        Me.viewSelectedCanddiates.Name = "viewSelectedCanddiates"
        Me.viewSelectedCanddiates.OptionsBehavior.Editable = False
        Me.viewSelectedCanddiates.OptionsDetail.ShowDetailTabs = False
        Me.viewSelectedCanddiates.OptionsFilter.AllowColumnMRUFilterList = False
        Me.viewSelectedCanddiates.OptionsFilter.AllowFilterEditor = False
        Me.viewSelectedCanddiates.OptionsFilter.AllowMRUFilterList = False
        Me.viewSelectedCanddiates.OptionsMenu.EnableColumnMenu = False
        Me.viewSelectedCanddiates.OptionsMenu.EnableFooterMenu = False
        Me.viewSelectedCanddiates.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewSelectedCanddiates.OptionsView.ShowChildrenInGroupPanel = True
        Me.viewSelectedCanddiates.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewSelectedCanddiates.OptionsView.ShowGroupPanel = False
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.lblTotal.Location = New System.Drawing.Point(661, 1)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(79, 17)
        Me.lblTotal.TabIndex = 2
        Me.lblTotal.Text = "Total Clients:"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'viewClient
        '
        Me.viewClient.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewClient.GridControl = Me.grdClient
        Me.viewClient.Name = "viewClient"
        Me.viewClient.OptionsBehavior.Editable = False
        Me.viewClient.OptionsFilter.AllowColumnMRUFilterList = False
        Me.viewClient.OptionsFilter.AllowMRUFilterList = False
        Me.viewClient.OptionsMenu.EnableColumnMenu = False
        Me.viewClient.OptionsMenu.EnableFooterMenu = False
        Me.viewClient.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewClient.OptionsView.ShowAutoFilterRow = True
        Me.viewClient.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewClient.OptionsView.ShowGroupPanel = False
        Me.viewClient.OptionsView.ShowIndicator = False
        '
        'grdClient
        '
        Me.grdClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdClient.EmbeddedNavigator.Name = ""
        Me.grdClient.Location = New System.Drawing.Point(2, 20)
        Me.grdClient.MainView = Me.viewClient
        Me.grdClient.Name = "grdClient"
        Me.grdClient.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.mailhl})
        Me.grdClient.Size = New System.Drawing.Size(800, 316)
        Me.grdClient.TabIndex = 0
        Me.grdClient.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewClient})
        '
        'mailhl
        '
        Me.mailhl.AutoHeight = False
        Me.mailhl.Name = "mailhl"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 372)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControl1.Size = New System.Drawing.Size(804, 184)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage2, Me.XtraTabPage1, Me.XtraTabPage3, Me.XtraTabPage4})
        Me.XtraTabControl1.Text = "Position List"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.vgrdUser)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(795, 154)
        Me.XtraTabPage2.Text = "Client Details"
        '
        'vgrdUser
        '
        Me.vgrdUser.Appearance.BandBorder.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.BandBorder.Options.UseForeColor = True
        Me.vgrdUser.Appearance.Category.BackColor = System.Drawing.Color.FromArgb(244, 247, 222)
        Me.vgrdUser.Appearance.Category.BackColor2 = System.Drawing.Color.FromArgb(184, 199, 146)
        Me.vgrdUser.Appearance.Category.BorderColor = System.Drawing.Color.FromArgb(136, 168, 128)
        Me.vgrdUser.Appearance.Category.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.vgrdUser.Appearance.Category.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.Category.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.vgrdUser.Appearance.Category.Options.UseBackColor = True
        Me.vgrdUser.Appearance.Category.Options.UseBorderColor = True
        Me.vgrdUser.Appearance.Category.Options.UseFont = True
        Me.vgrdUser.Appearance.Category.Options.UseForeColor = True
        Me.vgrdUser.Appearance.CategoryExpandButton.BackColor = System.Drawing.Color.FromArgb(223, 230, 195)
        Me.vgrdUser.Appearance.CategoryExpandButton.BorderColor = System.Drawing.Color.FromArgb(223, 230, 195)
        Me.vgrdUser.Appearance.CategoryExpandButton.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.CategoryExpandButton.Options.UseBackColor = True
        Me.vgrdUser.Appearance.CategoryExpandButton.Options.UseBorderColor = True
        Me.vgrdUser.Appearance.CategoryExpandButton.Options.UseForeColor = True
        Me.vgrdUser.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.vgrdUser.Appearance.Empty.Options.UseBackColor = True
        Me.vgrdUser.Appearance.ExpandButton.BackColor = System.Drawing.Color.FromArgb(231, 236, 210)
        Me.vgrdUser.Appearance.ExpandButton.BorderColor = System.Drawing.Color.FromArgb(231, 236, 210)
        Me.vgrdUser.Appearance.ExpandButton.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.ExpandButton.Options.UseBackColor = True
        Me.vgrdUser.Appearance.ExpandButton.Options.UseBorderColor = True
        Me.vgrdUser.Appearance.ExpandButton.Options.UseForeColor = True
        Me.vgrdUser.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.vgrdUser.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.FocusedCell.Options.UseBackColor = True
        Me.vgrdUser.Appearance.FocusedCell.Options.UseForeColor = True
        Me.vgrdUser.Appearance.FocusedRecord.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.vgrdUser.Appearance.FocusedRecord.Options.UseBackColor = True
        Me.vgrdUser.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(147, 160, 112)
        Me.vgrdUser.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.vgrdUser.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.vgrdUser.Appearance.FocusedRow.Options.UseBackColor = True
        Me.vgrdUser.Appearance.FocusedRow.Options.UseFont = True
        Me.vgrdUser.Appearance.FocusedRow.Options.UseForeColor = True
        Me.vgrdUser.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(197, 207, 170)
        Me.vgrdUser.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.vgrdUser.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(147, 160, 112)
        Me.vgrdUser.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.vgrdUser.Appearance.HideSelectionRow.Options.UseFont = True
        Me.vgrdUser.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.vgrdUser.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(136, 168, 128)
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
        Me.vgrdUser.Appearance.RowHeaderPanel.BackColor = System.Drawing.Color.FromArgb(223, 230, 195)
        Me.vgrdUser.Appearance.RowHeaderPanel.BorderColor = System.Drawing.Color.FromArgb(223, 230, 195)
        Me.vgrdUser.Appearance.RowHeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.vgrdUser.Appearance.RowHeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.vgrdUser.Appearance.RowHeaderPanel.Options.UseBackColor = True
        Me.vgrdUser.Appearance.RowHeaderPanel.Options.UseBorderColor = True
        Me.vgrdUser.Appearance.RowHeaderPanel.Options.UseFont = True
        Me.vgrdUser.Appearance.RowHeaderPanel.Options.UseForeColor = True
        Me.vgrdUser.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(136, 160, 188)
        Me.vgrdUser.Appearance.VertLine.Options.UseBackColor = True
        Me.vgrdUser.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.vgrdUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vgrdUser.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.BandsView
        Me.vgrdUser.Location = New System.Drawing.Point(0, 0)
        Me.vgrdUser.Name = "vgrdUser"
        Me.vgrdUser.OptionsBehavior.ResizeHeaderPanel = False
        Me.vgrdUser.OptionsBehavior.ResizeRowHeaders = False
        Me.vgrdUser.OptionsBehavior.ResizeRowValues = False
        Me.vgrdUser.OptionsView.AutoScaleBands = True
        Me.vgrdUser.OptionsView.ScaleRowHeaderPanel = True
        Me.vgrdUser.RecordWidth = 282
        Me.vgrdUser.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.hlWeb, Me.hlmail})
        Me.vgrdUser.RowHeaderWidth = 101
        Me.vgrdUser.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.txtName, Me.txtIndType, Me.txtAdd1, Me.txtAdd2, Me.txtAdd3, Me.txtCity, Me.txtState, Me.txtCountry, Me.txtPincode, Me.txtEmail, Me.txtPhone, Me.txtFax, Me.txtWebsite})
        Me.vgrdUser.ScrollVisibility = DevExpress.XtraVerticalGrid.ScrollVisibility.Both
        Me.vgrdUser.Size = New System.Drawing.Size(795, 154)
        Me.vgrdUser.TabIndex = 43
        '
        'hlWeb
        '
        Me.hlWeb.AutoHeight = False
        Me.hlWeb.Name = "hlWeb"
        Me.hlWeb.SingleClick = True
        '
        'hlmail
        '
        Me.hlmail.AutoHeight = False
        Me.hlmail.Name = "hlmail"
        '
        'txtName
        '
        Me.txtName.Height = 20
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Caption = "Name"
        Me.txtName.Properties.ReadOnly = True
        '
        'txtIndType
        '
        Me.txtIndType.Height = 20
        Me.txtIndType.Name = "txtIndType"
        Me.txtIndType.Properties.Caption = "Industry Type"
        Me.txtIndType.Properties.ReadOnly = True
        '
        'txtAdd1
        '
        Me.txtAdd1.Height = 20
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Properties.Caption = "Address 1"
        Me.txtAdd1.Properties.ReadOnly = True
        '
        'txtAdd2
        '
        Me.txtAdd2.Height = 20
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Properties.Caption = "Address 2"
        Me.txtAdd2.Properties.ReadOnly = True
        '
        'txtAdd3
        '
        Me.txtAdd3.Height = 20
        Me.txtAdd3.Name = "txtAdd3"
        Me.txtAdd3.Properties.Caption = "Address 3"
        Me.txtAdd3.Properties.ReadOnly = True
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
        'txtPincode
        '
        Me.txtPincode.Height = 20
        Me.txtPincode.Name = "txtPincode"
        Me.txtPincode.Properties.Caption = "Zip/Postal Code"
        Me.txtPincode.Properties.ReadOnly = True
        '
        'txtEmail
        '
        Me.txtEmail.Height = 20
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Caption = "Email"
        Me.txtEmail.Properties.ReadOnly = True
        Me.txtEmail.Properties.RowEdit = Me.hlmail
        '
        'txtPhone
        '
        Me.txtPhone.Height = 20
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.Caption = "Phone"
        Me.txtPhone.Properties.ReadOnly = True
        '
        'txtFax
        '
        Me.txtFax.Height = 20
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.Caption = "Fax"
        Me.txtFax.Properties.ReadOnly = True
        '
        'txtWebsite
        '
        Me.txtWebsite.Height = 20
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Properties.Caption = "Website"
        Me.txtWebsite.Properties.ReadOnly = True
        Me.txtWebsite.Properties.RowEdit = Me.hlWeb
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.grdContact)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(795, 154)
        Me.XtraTabPage1.Text = "Contact Persons"
        '
        'grdContact
        '
        Me.grdContact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContact.EmbeddedNavigator.Name = ""
        Me.grdContact.Location = New System.Drawing.Point(0, 0)
        Me.grdContact.MainView = Me.viewContact
        Me.grdContact.Name = "grdContact"
        Me.grdContact.Size = New System.Drawing.Size(795, 154)
        Me.grdContact.TabIndex = 1
        Me.grdContact.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewContact})
        '
        'viewContact
        '
        Me.viewContact.GridControl = Me.grdContact
        Me.viewContact.Name = "viewContact"
        Me.viewContact.OptionsBehavior.Editable = False
        Me.viewContact.OptionsMenu.EnableColumnMenu = False
        Me.viewContact.OptionsMenu.EnableFooterMenu = False
        Me.viewContact.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewContact.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewContact.OptionsView.ShowGroupPanel = False
        Me.viewContact.OptionsView.ShowIndicator = False
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.grdPositionlst)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(795, 154)
        Me.XtraTabPage3.Text = "Position List"
        '
        'grdPositionlst
        '
        Me.grdPositionlst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPositionlst.EmbeddedNavigator.Name = ""
        Me.grdPositionlst.Location = New System.Drawing.Point(0, 0)
        Me.grdPositionlst.MainView = Me.viewPositionlst
        Me.grdPositionlst.Name = "grdPositionlst"
        Me.grdPositionlst.Size = New System.Drawing.Size(795, 154)
        Me.grdPositionlst.TabIndex = 2
        Me.grdPositionlst.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPositionlst})
        '
        'viewPositionlst
        '
        Me.viewPositionlst.GridControl = Me.grdPositionlst
        Me.viewPositionlst.Name = "viewPositionlst"
        Me.viewPositionlst.OptionsBehavior.Editable = False
        Me.viewPositionlst.OptionsMenu.EnableColumnMenu = False
        Me.viewPositionlst.OptionsMenu.EnableFooterMenu = False
        Me.viewPositionlst.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewPositionlst.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewPositionlst.OptionsView.ShowGroupPanel = False
        Me.viewPositionlst.OptionsView.ShowIndicator = False
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.grdSelectedCandidates)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(795, 154)
        Me.XtraTabPage4.Text = "Placed Candidates"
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barAdd, Me.barEdit, Me.barDelete, Me.barPrint, Me.cmdReset})
        Me.BarManager1.MaxItemId = 5
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 1"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barAdd, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barEdit, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdReset, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.barEdit.Id = 1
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
        'cmdReset
        '
        Me.cmdReset.Caption = "&Refresh "
        Me.cmdReset.Glyph = CType(resources.GetObject("cmdReset.Glyph"), System.Drawing.Image)
        Me.cmdReset.Id = 4
        Me.cmdReset.Name = "cmdReset"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.grdClient)
        Me.GroupControl1.Controls.Add(Me.lblTotal)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 34)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(804, 338)
        Me.GroupControl1.TabIndex = 18
        Me.GroupControl1.Text = "Client List"
        '
        'frmClientMain
        '
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmClientMain"
        Me.Size = New System.Drawing.Size(804, 556)
        CType(Me.viewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSelectedCandidates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewSelectedCanddiates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mailhl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.vgrdUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlWeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.grdContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.grdPositionlst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPositionlst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdPositionlst As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewPositionlst As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents viewClient As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdClient As DevExpress.XtraGrid.GridControl
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents vgrdUser As DevExpress.XtraVerticalGrid.VGridControl
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdContact As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewContact As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtState As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtName As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtIndType As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtAdd1 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtAdd2 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtAdd3 As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtCity As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtPincode As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtCountry As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtEmail As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtPhone As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtFax As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents txtWebsite As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents cmdReset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents hlWeb As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents viewDetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdSelectedCandidates As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewSelectedCanddiates As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents mailhl As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents hlmail As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents barDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPrint As DevExpress.XtraBars.BarButtonItem
End Class
