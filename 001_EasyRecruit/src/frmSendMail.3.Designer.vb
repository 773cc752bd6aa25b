Partial Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSendMail))
        Me.grpclientDesc = New DevExpress.XtraEditors.GroupControl
        Me.DateComple = New DevExpress.XtraEditors.DateEdit
        Me.txtPosDesc = New DevExpress.XtraEditors.TextEdit
        Me.txtPositionLevel = New DevExpress.XtraEditors.TextEdit
        Me.txtclientName = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.grdToSend = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.viewSendTo = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.XtraTabInbox = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.htmlBody = New AxDHTMLEDLib.AxDHTMLEdit
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblTo = New DevExpress.XtraEditors.LabelControl
        Me.listAttachmentInbox = New DevExpress.XtraEditors.ListBoxControl
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCc = New DevExpress.XtraEditors.LabelControl
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblFrom = New DevExpress.XtraEditors.LabelControl
        Me.lblSubject = New DevExpress.XtraEditors.LabelControl
        Me.grpInbox = New DevExpress.XtraEditors.GroupControl
        Me.gridInbox = New DevExpress.XtraGrid.GridControl
        Me.viewInbox = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptReadUnread = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.imgMailStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptAttachment = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.AttachmentRename = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.lblTotalMailCoutn = New DevExpress.XtraEditors.LabelControl
        Me.BarEmailManager1 = New EasyRecruit.BarEmailManager
        Me.panelComposeEmail = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.cmdSendRecruitment = New DevExpress.XtraEditors.SimpleButton
        Me.chkSelectAll = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.grpEmailDetails = New DevExpress.XtraEditors.GroupControl
        Me.txtBody = New TelteVex.HTMLEditor
        Me.PopupControlContainer2 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSubject = New DevExpress.XtraEditors.TextEdit
        Me.barDrafts = New DevExpress.XtraNavBar.NavBarItem
        Me.barDeletedItems = New DevExpress.XtraNavBar.NavBarItem
        Me.barOutBox = New DevExpress.XtraNavBar.NavBarItem
        Me.xtratabMailManagement = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabCompose = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.HtmlEditor1 = New TelteVex.HTMLEditor
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmdSend = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.btnsend1 = New DevExpress.XtraEditors.SimpleButton
        Me.rtbsubject = New System.Windows.Forms.RichTextBox
        Me.linkRemoveAttach = New DevExpress.XtraEditors.HyperLinkEdit
        Me.linkAddAttach = New DevExpress.XtraEditors.HyperLinkEdit
        Me.txtcc = New DevExpress.XtraEditors.TextEdit
        Me.lnkCC = New System.Windows.Forms.LinkLabel
        Me.txtTo = New DevExpress.XtraEditors.TextEdit
        Me.listviewAttachment = New System.Windows.Forms.ListView
        Me.Label15 = New System.Windows.Forms.Label
        Me.lnkTo = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lnkBcc = New System.Windows.Forms.LinkLabel
        Me.txtBcc = New DevExpress.XtraEditors.TextEdit
        Me.BarEmailManager3 = New EasyRecruit.BarEmailManager
        Me.XtraTabRecruit = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabOutbox = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.grdSent = New DevExpress.XtraGrid.GridControl
        Me.viewSent = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptOutboxImage = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.barManagerOutbox = New EasyRecruit.BarEmailManager
        Me.XtraTabSent = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.grdSentItems = New DevExpress.XtraGrid.GridControl
        Me.viewSentItems = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptSentItemImage = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.barManagerSentItems = New EasyRecruit.BarEmailManager
        Me.XtraTabDel = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.grdDeletedItems = New DevExpress.XtraGrid.GridControl
        Me.viewDeletedItems = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rptDeletedAttachImage = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.GridColumn38 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn39 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn40 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn41 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn42 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn43 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn44 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn45 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn47 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.barManagerDeleteItems = New EasyRecruit.BarEmailManager
        Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.navBarControl1 = New DevExpress.XtraNavBar.NavBarControl
        Me.NavBarGroup1 = New DevExpress.XtraNavBar.NavBarGroup
        Me.navBarItem1 = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarItem2 = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarItem3 = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarItem4 = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarItem6 = New DevExpress.XtraNavBar.NavBarItem
        Me.imgLeftPane = New System.Windows.Forms.ImageList(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.barcmdRestore = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.miImportResume = New DevExpress.XtraBars.BarButtonItem
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.popupRestoreDeleted = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.popupAttachInbox = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.grpclientDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpclientDesc.SuspendLayout()
        CType(Me.DateComple.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPosDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPositionLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtclientName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.grdToSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewSendTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabInbox.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.htmlBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.listAttachmentInbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpInbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInbox.SuspendLayout()
        CType(Me.gridInbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewInbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptReadUnread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelComposeEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelComposeEmail.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.chkSelectAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.grpEmailDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEmailDetails.SuspendLayout()
        Me.txtBody.SuspendLayout()
        CType(Me.PopupControlContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.txtSubject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtratabMailManagement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtratabMailManagement.SuspendLayout()
        Me.XtraTabCompose.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.linkRemoveAttach.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.linkAddAttach.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBcc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabRecruit.SuspendLayout()
        Me.XtraTabOutbox.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.grdSent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewSent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptOutboxImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabSent.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.grdSentItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewSentItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptSentItemImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabDel.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.grdDeletedItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewDeletedItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptDeletedAttachImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupRestoreDeleted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupAttachInbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpclientDesc
        '
        Me.grpclientDesc.Appearance.ForeColor = System.Drawing.Color.Black
        Me.grpclientDesc.Appearance.Options.UseForeColor = True
        Me.grpclientDesc.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpclientDesc.AppearanceCaption.ForeColor = System.Drawing.Color.Black
        Me.grpclientDesc.AppearanceCaption.Options.UseFont = True
        Me.grpclientDesc.AppearanceCaption.Options.UseForeColor = True
        Me.grpclientDesc.Controls.Add(Me.DateComple)
        Me.grpclientDesc.Controls.Add(Me.txtPosDesc)
        Me.grpclientDesc.Controls.Add(Me.txtPositionLevel)
        Me.grpclientDesc.Controls.Add(Me.txtclientName)
        Me.grpclientDesc.Controls.Add(Me.Label1)
        Me.grpclientDesc.Controls.Add(Me.Label2)
        Me.grpclientDesc.Controls.Add(Me.Label9)
        Me.grpclientDesc.Controls.Add(Me.Label12)
        Me.grpclientDesc.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpclientDesc.Location = New System.Drawing.Point(2, 2)
        Me.grpclientDesc.Name = "grpclientDesc"
        Me.grpclientDesc.Size = New System.Drawing.Size(859, 86)
        Me.grpclientDesc.TabIndex = 1
        Me.grpclientDesc.Text = "Client Description"
        '
        'DateComple
        '
        Me.DateComple.EditValue = New Date(2006, 6, 30, 0, 0, 0, 0)
        Me.DateComple.Enabled = False
        Me.DateComple.Location = New System.Drawing.Point(504, 48)
        Me.DateComple.Name = "DateComple"
        Me.DateComple.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.DateComple.Properties.Appearance.Options.UseForeColor = True
        Me.DateComple.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateComple.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.DateComple.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateComple.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.DateComple.Size = New System.Drawing.Size(88, 20)
        Me.DateComple.TabIndex = 19
        '
        'txtPosDesc
        '
        Me.txtPosDesc.EditValue = ""
        Me.txtPosDesc.Enabled = False
        Me.txtPosDesc.Location = New System.Drawing.Point(504, 24)
        Me.txtPosDesc.Name = "txtPosDesc"
        Me.txtPosDesc.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPosDesc.Properties.Appearance.Options.UseForeColor = True
        Me.txtPosDesc.Size = New System.Drawing.Size(344, 20)
        Me.txtPosDesc.TabIndex = 18
        '
        'txtPositionLevel
        '
        Me.txtPositionLevel.EditValue = ""
        Me.txtPositionLevel.Enabled = False
        Me.txtPositionLevel.Location = New System.Drawing.Point(96, 48)
        Me.txtPositionLevel.Name = "txtPositionLevel"
        Me.txtPositionLevel.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPositionLevel.Properties.Appearance.Options.UseForeColor = True
        Me.txtPositionLevel.Size = New System.Drawing.Size(284, 20)
        Me.txtPositionLevel.TabIndex = 17
        '
        'txtclientName
        '
        Me.txtclientName.EditValue = ""
        Me.txtclientName.Enabled = False
        Me.txtclientName.Location = New System.Drawing.Point(96, 24)
        Me.txtclientName.Name = "txtclientName"
        Me.txtclientName.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtclientName.Properties.Appearance.Options.UseForeColor = True
        Me.txtclientName.Size = New System.Drawing.Size(284, 20)
        Me.txtclientName.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Client Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Position Level:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(392, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 20)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Position Description:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(392, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 20)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Completion Date:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdExit
        '
        Me.cmdExit.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Appearance.Options.UseFont = True
        Me.cmdExit.Appearance.Options.UseForeColor = True
        Me.cmdExit.Location = New System.Drawing.Point(58, 75)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(64, 24)
        Me.cmdExit.TabIndex = 22
        Me.cmdExit.Text = "E&xit"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(342, 404)
        Me.XtraTabControl1.TabIndex = 48
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.grdToSend)
        Me.XtraTabPage1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(333, 374)
        Me.XtraTabPage1.Text = "Candidate List - To Send Mail"
        '
        'grdToSend
        '
        Me.grdToSend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdToSend.EmbeddedNavigator.Name = ""
        Me.grdToSend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdToSend.Location = New System.Drawing.Point(0, 0)
        Me.grdToSend.MainView = Me.GridView2
        Me.grdToSend.Name = "grdToSend"
        Me.grdToSend.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.grdToSend.Size = New System.Drawing.Size(333, 464)
        Me.grdToSend.TabIndex = 8
        Me.grdToSend.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2, Me.GridView1, Me.viewSendTo})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.grdToSend
        Me.GridView2.Name = "GridView2"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.grdToSend
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsNavigation.UseTabKey = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'viewSendTo
        '
        Me.viewSendTo.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewSendTo.GridControl = Me.grdToSend
        Me.viewSendTo.Name = "viewSendTo"
        Me.viewSendTo.OptionsCustomization.AllowColumnMoving = False
        Me.viewSendTo.OptionsCustomization.AllowFilter = False
        Me.viewSendTo.OptionsMenu.EnableColumnMenu = False
        Me.viewSendTo.OptionsMenu.EnableFooterMenu = False
        Me.viewSendTo.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewSendTo.OptionsNavigation.UseTabKey = False
        Me.viewSendTo.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewSendTo.OptionsView.ColumnAutoWidth = False
        Me.viewSendTo.OptionsView.ShowGroupPanel = False
        Me.viewSendTo.OptionsView.ShowIndicator = False
        '
        'XtraTabInbox
        '
        Me.XtraTabInbox.AccessibleName = "Inbox"
        Me.XtraTabInbox.Controls.Add(Me.PanelControl6)
        Me.XtraTabInbox.Controls.Add(Me.PanelControl9)
        Me.XtraTabInbox.Controls.Add(Me.grpInbox)
        Me.XtraTabInbox.Controls.Add(Me.BarEmailManager1)
        Me.XtraTabInbox.Name = "XtraTabInbox"
        Me.XtraTabInbox.Size = New System.Drawing.Size(863, 498)
        Me.XtraTabInbox.Text = "Inbox"
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.htmlBody)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(0, 320)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(863, 178)
        Me.PanelControl6.TabIndex = 56
        Me.PanelControl6.Text = "PanelControl6"
        '
        'htmlBody
        '
        Me.htmlBody.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.htmlBody.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.htmlBody.ContainingControl = Me
        Me.htmlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htmlBody.Enabled = True
        Me.htmlBody.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.htmlBody.Location = New System.Drawing.Point(0, 0)
        Me.htmlBody.Name = "htmlBody"
        Me.htmlBody.OcxState = CType(resources.GetObject("htmlBody.OcxState"), System.Windows.Forms.AxHost.State)
        Me.htmlBody.Size = New System.Drawing.Size(863, 178)
        Me.htmlBody.TabIndex = 12
        Me.htmlBody.TabStop = False
        '
        'PanelControl9
        '
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.Label5)
        Me.PanelControl9.Controls.Add(Me.lblTo)
        Me.PanelControl9.Controls.Add(Me.listAttachmentInbox)
        Me.PanelControl9.Controls.Add(Me.Label6)
        Me.PanelControl9.Controls.Add(Me.lblCc)
        Me.PanelControl9.Controls.Add(Me.Label21)
        Me.PanelControl9.Controls.Add(Me.Label20)
        Me.PanelControl9.Controls.Add(Me.Label19)
        Me.PanelControl9.Controls.Add(Me.lblFrom)
        Me.PanelControl9.Controls.Add(Me.lblSubject)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl9.Location = New System.Drawing.Point(0, 232)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(863, 88)
        Me.PanelControl9.TabIndex = 55
        Me.PanelControl9.Text = "PanelControl9"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 16)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "To:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTo
        '
        Me.lblTo.Appearance.Options.UseTextOptions = True
        Me.lblTo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblTo.AutoEllipsis = True
        Me.lblTo.Location = New System.Drawing.Point(64, 23)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(350, 18)
        Me.lblTo.TabIndex = 30
        '
        'listAttachmentInbox
        '
        Me.listAttachmentInbox.Location = New System.Drawing.Point(506, 2)
        Me.listAttachmentInbox.MultiColumn = True
        Me.listAttachmentInbox.Name = "listAttachmentInbox"
        Me.listAttachmentInbox.Size = New System.Drawing.Size(342, 80)
        Me.listAttachmentInbox.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Cc:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCc
        '
        Me.lblCc.Appearance.Options.UseTextOptions = True
        Me.lblCc.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblCc.AutoEllipsis = True
        Me.lblCc.Location = New System.Drawing.Point(64, 44)
        Me.lblCc.Name = "lblCc"
        Me.lblCc.Size = New System.Drawing.Size(350, 18)
        Me.lblCc.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(22, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 16)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "From:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 16)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "Subject:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(424, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 16)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "Attachment:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Appearance.Options.UseTextOptions = True
        Me.lblFrom.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblFrom.AutoEllipsis = True
        Me.lblFrom.Location = New System.Drawing.Point(64, 4)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(350, 18)
        Me.lblFrom.TabIndex = 4
        '
        'lblSubject
        '
        Me.lblSubject.Appearance.Options.UseTextOptions = True
        Me.lblSubject.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblSubject.AutoEllipsis = True
        Me.lblSubject.Location = New System.Drawing.Point(64, 64)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(350, 18)
        Me.lblSubject.TabIndex = 5
        '
        'grpInbox
        '
        Me.grpInbox.Controls.Add(Me.gridInbox)
        Me.grpInbox.Controls.Add(Me.lblTotalMailCoutn)
        Me.grpInbox.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpInbox.Location = New System.Drawing.Point(0, 35)
        Me.grpInbox.Name = "grpInbox"
        Me.grpInbox.Size = New System.Drawing.Size(863, 197)
        Me.grpInbox.TabIndex = 9
        Me.grpInbox.Text = "Inbox"
        '
        'gridInbox
        '
        Me.gridInbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridInbox.EmbeddedNavigator.Name = ""
        Me.gridInbox.Location = New System.Drawing.Point(2, 20)
        Me.gridInbox.MainView = Me.viewInbox
        Me.gridInbox.Name = "gridInbox"
        Me.gridInbox.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit3, Me.rptReadUnread, Me.rptAttachment})
        Me.gridInbox.Size = New System.Drawing.Size(859, 175)
        Me.gridInbox.TabIndex = 8
        Me.gridInbox.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewInbox})
        '
        'viewInbox
        '
        Me.viewInbox.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn1, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn12, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.AttachmentRename})
        Me.viewInbox.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewInbox.GridControl = Me.gridInbox
        Me.viewInbox.Images = Me.imgMailStatus
        Me.viewInbox.Name = "viewInbox"
        Me.viewInbox.OptionsBehavior.AllowPartialRedrawOnScrolling = False
        Me.viewInbox.OptionsCustomization.AllowColumnMoving = False
        Me.viewInbox.OptionsCustomization.AllowFilter = False
        Me.viewInbox.OptionsMenu.EnableColumnMenu = False
        Me.viewInbox.OptionsMenu.EnableFooterMenu = False
        Me.viewInbox.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewInbox.OptionsNavigation.UseTabKey = False
        Me.viewInbox.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewInbox.OptionsSelection.MultiSelect = True
        Me.viewInbox.OptionsView.ColumnAutoWidth = False
        Me.viewInbox.OptionsView.ShowGroupPanel = False
        Me.viewInbox.OptionsView.ShowIndicator = False
        Me.viewInbox.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn12, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'GridColumn2
        '
        Me.GridColumn2.ColumnEdit = Me.rptReadUnread
        Me.GridColumn2.FieldName = "Flag"
        Me.GridColumn2.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.GridColumn2.ImageIndex = 0
        Me.GridColumn2.MinWidth = 30
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 30
        '
        'rptReadUnread
        '
        Me.rptReadUnread.AutoHeight = False
        Me.rptReadUnread.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "0", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "1", 1)})
        Me.rptReadUnread.LargeImages = Me.imgMailStatus
        Me.rptReadUnread.Name = "rptReadUnread"
        Me.rptReadUnread.SmallImages = Me.imgMailStatus
        Me.rptReadUnread.Tag = "<Null>"
        '
        'imgMailStatus
        '
        Me.imgMailStatus.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imgMailStatus.ImageSize = New System.Drawing.Size(13, 13)
        Me.imgMailStatus.ImageStream = CType(resources.GetObject("imgMailStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgMailStatus.TransparentColor = System.Drawing.Color.Magenta
        '
        'GridColumn1
        '
        Me.GridColumn1.ColumnEdit = Me.rptAttachment
        Me.GridColumn1.FieldName = "AttachFlag"
        Me.GridColumn1.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.GridColumn1.ImageIndex = 2
        Me.GridColumn1.MinWidth = 30
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 30
        '
        'rptAttachment
        '
        Me.rptAttachment.AutoHeight = False
        Me.rptAttachment.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rptAttachment.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "1", 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "0", -1)})
        Me.rptAttachment.LargeImages = Me.imgMailStatus
        Me.rptAttachment.Name = "rptAttachment"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "EmailNo"
        Me.GridColumn3.FieldName = "EmailNo"
        Me.GridColumn3.Name = "GridColumn3"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "To"
        Me.GridColumn4.FieldName = "To"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Width = 281
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "From"
        Me.GridColumn5.FieldName = "From"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 281
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Subject"
        Me.GridColumn6.FieldName = "Subject"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 281
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Received Date"
        Me.GridColumn12.FieldName = "Time"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 4
        Me.GridColumn12.Width = 281
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Path"
        Me.GridColumn7.FieldName = "Path"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Attachment"
        Me.GridColumn8.FieldName = "Attachment"
        Me.GridColumn8.Name = "GridColumn8"
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Body"
        Me.GridColumn9.FieldName = "Body"
        Me.GridColumn9.Name = "GridColumn9"
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "MailStatus"
        Me.GridColumn10.FieldName = "MailStatus"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "EmailNo"
        Me.GridColumn11.FieldName = "EmailNo"
        Me.GridColumn11.Name = "GridColumn11"
        '
        'AttachmentRename
        '
        Me.AttachmentRename.Caption = "AttachmentRename"
        Me.AttachmentRename.Name = "AttachmentRename"
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        '
        'lblTotalMailCoutn
        '
        Me.lblTotalMailCoutn.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTotalMailCoutn.Location = New System.Drawing.Point(703, 2)
        Me.lblTotalMailCoutn.Name = "lblTotalMailCoutn"
        Me.lblTotalMailCoutn.Size = New System.Drawing.Size(63, 13)
        Me.lblTotalMailCoutn.TabIndex = 14
        Me.lblTotalMailCoutn.Text = "Total Mails: 0"
        '
        'BarEmailManager1
        '
        Me.BarEmailManager1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.BarEmailManager1.Appearance.Options.UseBackColor = True
        Me.BarEmailManager1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarEmailManager1.Location = New System.Drawing.Point(0, 0)
        Me.BarEmailManager1.Name = "BarEmailManager1"
        Me.BarEmailManager1.Size = New System.Drawing.Size(863, 35)
        Me.BarEmailManager1.TabIndex = 0
        '
        'panelComposeEmail
        '
        Me.panelComposeEmail.Controls.Add(Me.PanelControl5)
        Me.panelComposeEmail.Controls.Add(Me.PanelControl3)
        Me.panelComposeEmail.Controls.Add(Me.grpclientDesc)
        Me.panelComposeEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelComposeEmail.Location = New System.Drawing.Point(0, 0)
        Me.panelComposeEmail.Name = "panelComposeEmail"
        Me.panelComposeEmail.Size = New System.Drawing.Size(863, 498)
        Me.panelComposeEmail.TabIndex = 46
        Me.panelComposeEmail.Text = "PanelControl3"
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.cmdSendRecruitment)
        Me.PanelControl5.Controls.Add(Me.chkSelectAll)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl5.Location = New System.Drawing.Point(2, 440)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(859, 56)
        Me.PanelControl5.TabIndex = 50
        Me.PanelControl5.Text = "PanelControl5"
        '
        'cmdSendRecruitment
        '
        Me.cmdSendRecruitment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSendRecruitment.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendRecruitment.Appearance.ForeColor = System.Drawing.Color.Black
        Me.cmdSendRecruitment.Appearance.Options.UseFont = True
        Me.cmdSendRecruitment.Appearance.Options.UseForeColor = True
        Me.cmdSendRecruitment.Location = New System.Drawing.Point(772, 4)
        Me.cmdSendRecruitment.Name = "cmdSendRecruitment"
        Me.cmdSendRecruitment.Size = New System.Drawing.Size(75, 25)
        Me.cmdSendRecruitment.TabIndex = 46
        Me.cmdSendRecruitment.Text = "&Send"
        '
        'chkSelectAll
        '
        Me.chkSelectAll.Location = New System.Drawing.Point(31, 6)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Properties.Caption = "Select All"
        Me.chkSelectAll.Size = New System.Drawing.Size(75, 19)
        Me.chkSelectAll.TabIndex = 45
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.grpEmailDetails)
        Me.PanelControl3.Controls.Add(Me.XtraTabControl1)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(2, 88)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(859, 408)
        Me.PanelControl3.TabIndex = 49
        Me.PanelControl3.Text = "PanelControl3"
        '
        'grpEmailDetails
        '
        Me.grpEmailDetails.Controls.Add(Me.txtBody)
        Me.grpEmailDetails.Controls.Add(Me.PanelControl4)
        Me.grpEmailDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpEmailDetails.Location = New System.Drawing.Point(344, 2)
        Me.grpEmailDetails.Name = "grpEmailDetails"
        Me.grpEmailDetails.Size = New System.Drawing.Size(513, 404)
        Me.grpEmailDetails.TabIndex = 49
        Me.grpEmailDetails.Text = "Email Details"
        '
        'txtBody
        '
        Me.txtBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBody.Controls.Add(Me.PopupControlContainer2)
        Me.txtBody.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBody.ForeColor = System.Drawing.Color.Black
        Me.txtBody.Location = New System.Drawing.Point(2, 52)
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(509, 436)
        Me.txtBody.TabIndex = 24
        '
        'PopupControlContainer2
        '
        Me.PopupControlContainer2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer2.Location = New System.Drawing.Point(290, 165)
        Me.PopupControlContainer2.Name = "PopupControlContainer2"
        Me.PopupControlContainer2.Size = New System.Drawing.Size(188, 143)
        Me.PopupControlContainer2.TabIndex = 7
        Me.PopupControlContainer2.Visible = False
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.Label3)
        Me.PanelControl4.Controls.Add(Me.txtSubject)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(509, 32)
        Me.PanelControl4.TabIndex = 25
        Me.PanelControl4.Text = "PanelControl4"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 20)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Subject:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.EditValue = ""
        Me.txtSubject.EnterMoveNextControl = True
        Me.txtSubject.Location = New System.Drawing.Point(64, 8)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSubject.Properties.Appearance.Options.UseForeColor = True
        Me.txtSubject.Properties.MaxLength = 200
        Me.txtSubject.Size = New System.Drawing.Size(360, 20)
        Me.txtSubject.TabIndex = 18
        '
        'barDrafts
        '
        Me.barDrafts.Caption = "Drafts"
        Me.barDrafts.Name = "barDrafts"
        '
        'barDeletedItems
        '
        Me.barDeletedItems.Caption = "Deleted Items"
        Me.barDeletedItems.Name = "barDeletedItems"
        '
        'barOutBox
        '
        Me.barOutBox.Caption = "Outbox"
        Me.barOutBox.Name = "barOutBox"
        '
        'xtratabMailManagement
        '
        Me.xtratabMailManagement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtratabMailManagement.Location = New System.Drawing.Point(128, 0)
        Me.xtratabMailManagement.Name = "xtratabMailManagement"
        Me.xtratabMailManagement.SelectedTabPage = Me.XtraTabInbox
        Me.xtratabMailManagement.Size = New System.Drawing.Size(872, 528)
        Me.xtratabMailManagement.TabIndex = 48
        Me.xtratabMailManagement.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabCompose, Me.XtraTabRecruit, Me.XtraTabInbox, Me.XtraTabOutbox, Me.XtraTabSent, Me.XtraTabDel})
        '
        'XtraTabCompose
        '
        Me.XtraTabCompose.AccessibleName = "Compose Mail"
        Me.XtraTabCompose.Controls.Add(Me.PanelControl1)
        Me.XtraTabCompose.Controls.Add(Me.PanelControl2)
        Me.XtraTabCompose.Controls.Add(Me.BarEmailManager3)
        Me.XtraTabCompose.Name = "XtraTabCompose"
        Me.XtraTabCompose.Size = New System.Drawing.Size(863, 498)
        Me.XtraTabCompose.Text = "Compose Mail"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.HtmlEditor1)
        Me.PanelControl1.Controls.Add(Me.PanelControl7)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 216)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(863, 282)
        Me.PanelControl1.TabIndex = 5
        Me.PanelControl1.Text = "PanelControl1"
        '
        'HtmlEditor1
        '
        Me.HtmlEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HtmlEditor1.Location = New System.Drawing.Point(0, 0)
        Me.HtmlEditor1.Name = "HtmlEditor1"
        Me.HtmlEditor1.Size = New System.Drawing.Size(863, 242)
        Me.HtmlEditor1.TabIndex = 7
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.Label17)
        Me.PanelControl7.Controls.Add(Me.cmdSend)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl7.Location = New System.Drawing.Point(0, 242)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(863, 40)
        Me.PanelControl7.TabIndex = 21
        Me.PanelControl7.Text = "PanelControl7"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(56, -112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(184, 16)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Wait... Mail is sending to outbox"
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.Appearance.ForeColor = System.Drawing.Color.Black
        Me.cmdSend.Appearance.Options.UseFont = True
        Me.cmdSend.Appearance.Options.UseForeColor = True
        Me.cmdSend.Location = New System.Drawing.Point(760, 8)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(75, 25)
        Me.cmdSend.TabIndex = 8
        Me.cmdSend.Text = "&Send"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.btnsend1)
        Me.PanelControl2.Controls.Add(Me.rtbsubject)
        Me.PanelControl2.Controls.Add(Me.linkRemoveAttach)
        Me.PanelControl2.Controls.Add(Me.linkAddAttach)
        Me.PanelControl2.Controls.Add(Me.txtcc)
        Me.PanelControl2.Controls.Add(Me.lnkCC)
        Me.PanelControl2.Controls.Add(Me.txtTo)
        Me.PanelControl2.Controls.Add(Me.listviewAttachment)
        Me.PanelControl2.Controls.Add(Me.Label15)
        Me.PanelControl2.Controls.Add(Me.lnkTo)
        Me.PanelControl2.Controls.Add(Me.Label4)
        Me.PanelControl2.Controls.Add(Me.lnkBcc)
        Me.PanelControl2.Controls.Add(Me.txtBcc)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 35)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(863, 181)
        Me.PanelControl2.TabIndex = 10
        Me.PanelControl2.Text = "PanelControl2"
        '
        'btnsend1
        '
        Me.btnsend1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnsend1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsend1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnsend1.Appearance.Options.UseFont = True
        Me.btnsend1.Appearance.Options.UseForeColor = True
        Me.btnsend1.Location = New System.Drawing.Point(8, 136)
        Me.btnsend1.Name = "btnsend1"
        Me.btnsend1.Size = New System.Drawing.Size(64, 25)
        Me.btnsend1.TabIndex = 10
        Me.btnsend1.Text = "&Send"
        '
        'rtbsubject
        '
        Me.rtbsubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbsubject.Location = New System.Drawing.Point(81, 86)
        Me.rtbsubject.Name = "rtbsubject"
        Me.rtbsubject.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbsubject.Size = New System.Drawing.Size(749, 20)
        Me.rtbsubject.TabIndex = 4
        Me.rtbsubject.Text = ""
        '
        'linkRemoveAttach
        '
        Me.linkRemoveAttach.EditValue = "Remove Attachment"
        Me.linkRemoveAttach.Location = New System.Drawing.Point(738, 135)
        Me.linkRemoveAttach.Name = "linkRemoveAttach"
        Me.linkRemoveAttach.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.linkRemoveAttach.Properties.Appearance.Options.UseBackColor = True
        Me.linkRemoveAttach.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.linkRemoveAttach.Size = New System.Drawing.Size(102, 18)
        Me.linkRemoveAttach.TabIndex = 6
        '
        'linkAddAttach
        '
        Me.linkAddAttach.EditValue = "Add Attachment"
        Me.linkAddAttach.Location = New System.Drawing.Point(737, 112)
        Me.linkAddAttach.Name = "linkAddAttach"
        Me.linkAddAttach.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.linkAddAttach.Properties.Appearance.Options.UseBackColor = True
        Me.linkAddAttach.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.linkAddAttach.Size = New System.Drawing.Size(88, 18)
        Me.linkAddAttach.TabIndex = 5
        '
        'txtcc
        '
        Me.txtcc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtcc.Location = New System.Drawing.Point(81, 38)
        Me.txtcc.Name = "txtcc"
        Me.txtcc.Properties.MaxLength = 400
        Me.txtcc.Size = New System.Drawing.Size(749, 20)
        Me.txtcc.TabIndex = 2
        '
        'lnkCC
        '
        Me.lnkCC.Location = New System.Drawing.Point(3, 40)
        Me.lnkCC.Name = "lnkCC"
        Me.lnkCC.Size = New System.Drawing.Size(72, 20)
        Me.lnkCC.TabIndex = 0
        Me.lnkCC.TabStop = True
        Me.lnkCC.Text = "Cc:"
        Me.lnkCC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTo
        '
        Me.txtTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTo.Location = New System.Drawing.Point(81, 14)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Properties.MaxLength = 400
        Me.txtTo.Size = New System.Drawing.Size(749, 20)
        Me.txtTo.TabIndex = 1
        '
        'listviewAttachment
        '
        Me.listviewAttachment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.listviewAttachment.FullRowSelect = True
        Me.listviewAttachment.GridLines = True
        Me.listviewAttachment.LabelWrap = False
        Me.listviewAttachment.Location = New System.Drawing.Point(81, 109)
        Me.listviewAttachment.Name = "listviewAttachment"
        Me.listviewAttachment.Size = New System.Drawing.Size(647, 51)
        Me.listviewAttachment.TabIndex = 9
        Me.listviewAttachment.View = System.Windows.Forms.View.SmallIcon
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(3, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 20)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Subject:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkTo
        '
        Me.lnkTo.Location = New System.Drawing.Point(3, 16)
        Me.lnkTo.Name = "lnkTo"
        Me.lnkTo.Size = New System.Drawing.Size(72, 20)
        Me.lnkTo.TabIndex = 0
        Me.lnkTo.TabStop = True
        Me.lnkTo.Text = "To:"
        Me.lnkTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Attachments:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkBcc
        '
        Me.lnkBcc.Location = New System.Drawing.Point(3, 64)
        Me.lnkBcc.Name = "lnkBcc"
        Me.lnkBcc.Size = New System.Drawing.Size(72, 20)
        Me.lnkBcc.TabIndex = 0
        Me.lnkBcc.TabStop = True
        Me.lnkBcc.Text = "Bcc:"
        Me.lnkBcc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBcc
        '
        Me.txtBcc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBcc.Location = New System.Drawing.Point(81, 62)
        Me.txtBcc.Name = "txtBcc"
        Me.txtBcc.Properties.MaxLength = 400
        Me.txtBcc.Size = New System.Drawing.Size(749, 20)
        Me.txtBcc.TabIndex = 3
        '
        'BarEmailManager3
        '
        Me.BarEmailManager3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.BarEmailManager3.Appearance.Options.UseBackColor = True
        Me.BarEmailManager3.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarEmailManager3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarEmailManager3.ForeColor = System.Drawing.Color.Black
        Me.BarEmailManager3.Location = New System.Drawing.Point(0, 0)
        Me.BarEmailManager3.Name = "BarEmailManager3"
        Me.BarEmailManager3.Size = New System.Drawing.Size(863, 35)
        Me.BarEmailManager3.TabIndex = 0
        '
        'XtraTabRecruit
        '
        Me.XtraTabRecruit.AccessibleName = "Recruitment Mails"
        Me.XtraTabRecruit.Controls.Add(Me.panelComposeEmail)
        Me.XtraTabRecruit.Name = "XtraTabRecruit"
        Me.XtraTabRecruit.PageVisible = False
        Me.XtraTabRecruit.Size = New System.Drawing.Size(863, 498)
        Me.XtraTabRecruit.Text = "Recruitment Mails"
        '
        'XtraTabOutbox
        '
        Me.XtraTabOutbox.AccessibleName = ""
        Me.XtraTabOutbox.Controls.Add(Me.GroupControl1)
        Me.XtraTabOutbox.Controls.Add(Me.barManagerOutbox)
        Me.XtraTabOutbox.Name = "XtraTabOutbox"
        Me.XtraTabOutbox.Size = New System.Drawing.Size(863, 498)
        Me.XtraTabOutbox.Text = "Outbox"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.grdSent)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 35)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(863, 463)
        Me.GroupControl1.TabIndex = 54
        Me.GroupControl1.Text = "Outbox"
        '
        'grdSent
        '
        Me.grdSent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSent.EmbeddedNavigator.Name = ""
        Me.grdSent.Location = New System.Drawing.Point(2, 20)
        Me.grdSent.MainView = Me.viewSent
        Me.grdSent.Name = "grdSent"
        Me.grdSent.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptOutboxImage})
        Me.grdSent.Size = New System.Drawing.Size(859, 441)
        Me.grdSent.TabIndex = 11
        Me.grdSent.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewSent})
        '
        'viewSent
        '
        Me.viewSent.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn24})
        Me.viewSent.GridControl = Me.grdSent
        Me.viewSent.Images = Me.imgMailStatus
        Me.viewSent.Name = "viewSent"
        Me.viewSent.OptionsBehavior.Editable = False
        Me.viewSent.OptionsCustomization.AllowColumnMoving = False
        Me.viewSent.OptionsCustomization.AllowFilter = False
        Me.viewSent.OptionsMenu.EnableColumnMenu = False
        Me.viewSent.OptionsMenu.EnableFooterMenu = False
        Me.viewSent.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewSent.OptionsNavigation.UseTabKey = False
        Me.viewSent.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewSent.OptionsSelection.MultiSelect = True
        Me.viewSent.OptionsView.ShowGroupPanel = False
        Me.viewSent.OptionsView.ShowIndicator = False
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "AttachFlag"
        Me.GridColumn13.ColumnEdit = Me.rptOutboxImage
        Me.GridColumn13.FieldName = "AttachFlag"
        Me.GridColumn13.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.GridColumn13.ImageIndex = 2
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 0
        Me.GridColumn13.Width = 30
        '
        'rptOutboxImage
        '
        Me.rptOutboxImage.AutoHeight = False
        Me.rptOutboxImage.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rptOutboxImage.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "0", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "1", 2)})
        Me.rptOutboxImage.Name = "rptOutboxImage"
        Me.rptOutboxImage.SmallImages = Me.imgMailStatus
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "GridColumn14"
        Me.GridColumn14.FieldName = "Flag"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Width = 21
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "To"
        Me.GridColumn15.FieldName = "To"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 1
        Me.GridColumn15.Width = 598
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "From"
        Me.GridColumn16.FieldName = "From"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Width = 205
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Subject"
        Me.GridColumn17.FieldName = "Subject"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 2
        Me.GridColumn17.Width = 227
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Date"
        Me.GridColumn18.FieldName = "Time"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Width = 466
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Path"
        Me.GridColumn19.FieldName = "Path"
        Me.GridColumn19.Name = "GridColumn19"
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Attachment"
        Me.GridColumn20.FieldName = "Attachment"
        Me.GridColumn20.Name = "GridColumn20"
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Body"
        Me.GridColumn21.FieldName = "Body"
        Me.GridColumn21.Name = "GridColumn21"
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "MailStatus"
        Me.GridColumn22.FieldName = "MailStatus"
        Me.GridColumn22.Name = "GridColumn22"
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "AttachmentRename"
        Me.GridColumn24.FieldName = "AttachmentRename"
        Me.GridColumn24.Name = "GridColumn24"
        '
        'barManagerOutbox
        '
        Me.barManagerOutbox.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.barManagerOutbox.Appearance.Options.UseBackColor = True
        Me.barManagerOutbox.Dock = System.Windows.Forms.DockStyle.Top
        Me.barManagerOutbox.Location = New System.Drawing.Point(0, 0)
        Me.barManagerOutbox.Name = "barManagerOutbox"
        Me.barManagerOutbox.Size = New System.Drawing.Size(863, 35)
        Me.barManagerOutbox.TabIndex = 0
        '
        'XtraTabSent
        '
        Me.XtraTabSent.AccessibleName = "Sent Items"
        Me.XtraTabSent.Controls.Add(Me.GroupControl5)
        Me.XtraTabSent.Controls.Add(Me.barManagerSentItems)
        Me.XtraTabSent.Name = "XtraTabSent"
        Me.XtraTabSent.Size = New System.Drawing.Size(863, 498)
        Me.XtraTabSent.Text = "Sent Items"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.grdSentItems)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(0, 35)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(863, 463)
        Me.GroupControl5.TabIndex = 56
        Me.GroupControl5.Text = "Sent Items"
        '
        'grdSentItems
        '
        Me.grdSentItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSentItems.EmbeddedNavigator.Name = ""
        Me.grdSentItems.Location = New System.Drawing.Point(2, 20)
        Me.grdSentItems.MainView = Me.viewSentItems
        Me.grdSentItems.Name = "grdSentItems"
        Me.grdSentItems.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptSentItemImage})
        Me.grdSentItems.Size = New System.Drawing.Size(859, 441)
        Me.grdSentItems.TabIndex = 10
        Me.grdSentItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewSentItems})
        '
        'viewSentItems
        '
        Me.viewSentItems.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn25, Me.GridColumn26, Me.GridColumn27, Me.GridColumn28, Me.GridColumn29, Me.GridColumn30, Me.GridColumn31, Me.GridColumn32, Me.GridColumn33, Me.GridColumn35})
        Me.viewSentItems.GridControl = Me.grdSentItems
        Me.viewSentItems.Images = Me.imgMailStatus
        Me.viewSentItems.Name = "viewSentItems"
        Me.viewSentItems.OptionsBehavior.Editable = False
        Me.viewSentItems.OptionsCustomization.AllowColumnMoving = False
        Me.viewSentItems.OptionsCustomization.AllowFilter = False
        Me.viewSentItems.OptionsMenu.EnableColumnMenu = False
        Me.viewSentItems.OptionsMenu.EnableFooterMenu = False
        Me.viewSentItems.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewSentItems.OptionsNavigation.UseTabKey = False
        Me.viewSentItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewSentItems.OptionsView.ShowGroupPanel = False
        Me.viewSentItems.OptionsView.ShowIndicator = False
        '
        'GridColumn25
        '
        Me.GridColumn25.ColumnEdit = Me.rptSentItemImage
        Me.GridColumn25.FieldName = "AttachFlag"
        Me.GridColumn25.ImageIndex = 2
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 0
        Me.GridColumn25.Width = 30
        '
        'rptSentItemImage
        '
        Me.rptSentItemImage.AutoHeight = False
        Me.rptSentItemImage.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rptSentItemImage.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "0", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "1", 2)})
        Me.rptSentItemImage.LargeImages = Me.imgMailStatus
        Me.rptSentItemImage.Name = "rptSentItemImage"
        Me.rptSentItemImage.SmallImages = Me.imgMailStatus
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Flag"
        Me.GridColumn26.FieldName = "Flag"
        Me.GridColumn26.ImageIndex = 2
        Me.GridColumn26.Name = "GridColumn26"
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "To"
        Me.GridColumn27.FieldName = "To"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 1
        Me.GridColumn27.Width = 513
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "From"
        Me.GridColumn28.FieldName = "From"
        Me.GridColumn28.Name = "GridColumn28"
        '
        'GridColumn29
        '
        Me.GridColumn29.Caption = "Subject"
        Me.GridColumn29.FieldName = "Subject"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 2
        Me.GridColumn29.Width = 193
        '
        'GridColumn30
        '
        Me.GridColumn30.Caption = "Time"
        Me.GridColumn30.FieldName = "Time"
        Me.GridColumn30.Name = "GridColumn30"
        '
        'GridColumn31
        '
        Me.GridColumn31.Caption = "Path"
        Me.GridColumn31.FieldName = "Path"
        Me.GridColumn31.Name = "GridColumn31"
        '
        'GridColumn32
        '
        Me.GridColumn32.Caption = "Attachment"
        Me.GridColumn32.FieldName = "Attachment"
        Me.GridColumn32.Name = "GridColumn32"
        '
        'GridColumn33
        '
        Me.GridColumn33.Caption = "MailStatus"
        Me.GridColumn33.FieldName = "MailStatus"
        Me.GridColumn33.Name = "GridColumn33"
        '
        'GridColumn35
        '
        Me.GridColumn35.Caption = "AttachmentRename"
        Me.GridColumn35.FieldName = "AttachmentRename"
        Me.GridColumn35.Name = "GridColumn35"
        '
        'barManagerSentItems
        '
        Me.barManagerSentItems.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.barManagerSentItems.Appearance.Options.UseBackColor = True
        Me.barManagerSentItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.barManagerSentItems.Location = New System.Drawing.Point(0, 0)
        Me.barManagerSentItems.Name = "barManagerSentItems"
        Me.barManagerSentItems.Size = New System.Drawing.Size(863, 35)
        Me.barManagerSentItems.TabIndex = 0
        '
        'XtraTabDel
        '
        Me.XtraTabDel.AccessibleName = "Deleted Items"
        Me.XtraTabDel.Controls.Add(Me.GroupControl6)
        Me.XtraTabDel.Controls.Add(Me.barManagerDeleteItems)
        Me.XtraTabDel.Name = "XtraTabDel"
        Me.XtraTabDel.Size = New System.Drawing.Size(863, 498)
        Me.XtraTabDel.Text = "Deleted Items"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.grdDeletedItems)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(0, 35)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(863, 463)
        Me.GroupControl6.TabIndex = 56
        Me.GroupControl6.Text = "Deleted Items"
        '
        'grdDeletedItems
        '
        Me.grdDeletedItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDeletedItems.EmbeddedNavigator.Name = ""
        Me.grdDeletedItems.Location = New System.Drawing.Point(2, 20)
        Me.grdDeletedItems.MainView = Me.viewDeletedItems
        Me.grdDeletedItems.Name = "grdDeletedItems"
        Me.grdDeletedItems.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rptDeletedAttachImage})
        Me.grdDeletedItems.Size = New System.Drawing.Size(859, 441)
        Me.grdDeletedItems.TabIndex = 0
        Me.grdDeletedItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewDeletedItems})
        '
        'viewDeletedItems
        '
        Me.viewDeletedItems.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn37, Me.GridColumn36, Me.GridColumn38, Me.GridColumn39, Me.GridColumn40, Me.GridColumn41, Me.GridColumn42, Me.GridColumn43, Me.GridColumn44, Me.GridColumn45, Me.GridColumn47})
        Me.viewDeletedItems.GridControl = Me.grdDeletedItems
        Me.viewDeletedItems.Images = Me.imgMailStatus
        Me.viewDeletedItems.Name = "viewDeletedItems"
        Me.viewDeletedItems.OptionsCustomization.AllowColumnMoving = False
        Me.viewDeletedItems.OptionsCustomization.AllowFilter = False
        Me.viewDeletedItems.OptionsMenu.EnableColumnMenu = False
        Me.viewDeletedItems.OptionsMenu.EnableFooterMenu = False
        Me.viewDeletedItems.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewDeletedItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewDeletedItems.OptionsView.ColumnAutoWidth = False
        Me.viewDeletedItems.OptionsView.ShowGroupPanel = False
        Me.viewDeletedItems.OptionsView.ShowIndicator = False
        '
        'GridColumn37
        '
        Me.GridColumn37.Caption = "GridColumn37"
        Me.GridColumn37.FieldName = "Flag"
        Me.GridColumn37.Name = "GridColumn37"
        Me.GridColumn37.Width = 48
        '
        'GridColumn36
        '
        Me.GridColumn36.ColumnEdit = Me.rptDeletedAttachImage
        Me.GridColumn36.FieldName = "AttachFlag"
        Me.GridColumn36.ImageIndex = 2
        Me.GridColumn36.Name = "GridColumn36"
        Me.GridColumn36.Visible = True
        Me.GridColumn36.VisibleIndex = 0
        Me.GridColumn36.Width = 28
        '
        'rptDeletedAttachImage
        '
        Me.rptDeletedAttachImage.AutoHeight = False
        Me.rptDeletedAttachImage.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rptDeletedAttachImage.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "0", -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "1", 2)})
        Me.rptDeletedAttachImage.LargeImages = Me.imgMailStatus
        Me.rptDeletedAttachImage.Name = "rptDeletedAttachImage"
        Me.rptDeletedAttachImage.SmallImages = Me.imgMailStatus
        '
        'GridColumn38
        '
        Me.GridColumn38.Caption = "To"
        Me.GridColumn38.FieldName = "To"
        Me.GridColumn38.Name = "GridColumn38"
        Me.GridColumn38.Visible = True
        Me.GridColumn38.VisibleIndex = 1
        Me.GridColumn38.Width = 281
        '
        'GridColumn39
        '
        Me.GridColumn39.Caption = "From"
        Me.GridColumn39.FieldName = "From"
        Me.GridColumn39.Name = "GridColumn39"
        Me.GridColumn39.Visible = True
        Me.GridColumn39.VisibleIndex = 2
        Me.GridColumn39.Width = 281
        '
        'GridColumn40
        '
        Me.GridColumn40.Caption = "Subject"
        Me.GridColumn40.FieldName = "Subject"
        Me.GridColumn40.Name = "GridColumn40"
        Me.GridColumn40.Visible = True
        Me.GridColumn40.VisibleIndex = 3
        Me.GridColumn40.Width = 281
        '
        'GridColumn41
        '
        Me.GridColumn41.Caption = "Time"
        Me.GridColumn41.FieldName = "Time"
        Me.GridColumn41.Name = "GridColumn41"
        Me.GridColumn41.Width = 48
        '
        'GridColumn42
        '
        Me.GridColumn42.Caption = "Path"
        Me.GridColumn42.FieldName = "Path"
        Me.GridColumn42.Name = "GridColumn42"
        Me.GridColumn42.Width = 48
        '
        'GridColumn43
        '
        Me.GridColumn43.Caption = "Attachment"
        Me.GridColumn43.FieldName = "Attachment"
        Me.GridColumn43.Name = "GridColumn43"
        Me.GridColumn43.Width = 48
        '
        'GridColumn44
        '
        Me.GridColumn44.Caption = "Body"
        Me.GridColumn44.FieldName = "Body"
        Me.GridColumn44.Name = "GridColumn44"
        Me.GridColumn44.Width = 48
        '
        'GridColumn45
        '
        Me.GridColumn45.Caption = "MailStatus"
        Me.GridColumn45.FieldName = "MailStatus"
        Me.GridColumn45.Name = "GridColumn45"
        Me.GridColumn45.Width = 48
        '
        'GridColumn47
        '
        Me.GridColumn47.Caption = "AttachmentRename"
        Me.GridColumn47.FieldName = "AttachmentRename"
        Me.GridColumn47.Name = "GridColumn47"
        Me.GridColumn47.Width = 48
        '
        'barManagerDeleteItems
        '
        Me.barManagerDeleteItems.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.barManagerDeleteItems.Appearance.Options.UseBackColor = True
        Me.barManagerDeleteItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.barManagerDeleteItems.Location = New System.Drawing.Point(0, 0)
        Me.barManagerDeleteItems.Name = "barManagerDeleteItems"
        Me.barManagerDeleteItems.Size = New System.Drawing.Size(863, 35)
        Me.barManagerDeleteItems.TabIndex = 0
        '
        'PopupControlContainer1
        '
        Me.PopupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer1.Location = New System.Drawing.Point(290, 165)
        Me.PopupControlContainer1.Name = "PopupControlContainer1"
        Me.PopupControlContainer1.Size = New System.Drawing.Size(188, 143)
        Me.PopupControlContainer1.TabIndex = 7
        Me.PopupControlContainer1.Visible = False
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(887, 602)
        Me.XtraTabPage5.Text = "Inbox"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'navBarControl1
        '
        Me.navBarControl1.ActiveGroup = Me.NavBarGroup1
        Me.navBarControl1.AllowSelectedLink = True
        Me.navBarControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.navBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroup1})
        Me.navBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.navBarItem1, Me.navBarItem2, Me.navBarItem3, Me.navBarItem4, Me.navBarItem6})
        Me.navBarControl1.Location = New System.Drawing.Point(0, 0)
        Me.navBarControl1.Name = "navBarControl1"
        Me.navBarControl1.NavigationPaneGroupClientHeight = 160
        Me.navBarControl1.PaintStyleKind = DevExpress.XtraNavBar.NavBarViewKind.NavigationPane
        Me.navBarControl1.Size = New System.Drawing.Size(128, 528)
        Me.navBarControl1.SmallImages = Me.imgLeftPane
        Me.navBarControl1.TabIndex = 50
        Me.navBarControl1.Text = "navBarControl1"
        Me.navBarControl1.View = New DevExpress.XtraNavBar.ViewInfo.SkinNavigationPaneViewInfoRegistrator
        '
        'NavBarGroup1
        '
        Me.NavBarGroup1.Caption = "Folders"
        Me.NavBarGroup1.Expanded = True
        Me.NavBarGroup1.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.navBarItem1), New DevExpress.XtraNavBar.NavBarItemLink(Me.navBarItem2), New DevExpress.XtraNavBar.NavBarItemLink(Me.navBarItem3), New DevExpress.XtraNavBar.NavBarItemLink(Me.navBarItem4), New DevExpress.XtraNavBar.NavBarItemLink(Me.navBarItem6)})
        Me.NavBarGroup1.Name = "NavBarGroup1"
        Me.NavBarGroup1.NavigationPaneVisible = False
        Me.NavBarGroup1.SelectedLinkIndex = 6
        '
        'navBarItem1
        '
        Me.navBarItem1.CanDrag = False
        Me.navBarItem1.Caption = "Inbox"
        Me.navBarItem1.Name = "navBarItem1"
        Me.navBarItem1.SmallImageIndex = 0
        '
        'navBarItem2
        '
        Me.navBarItem2.CanDrag = False
        Me.navBarItem2.Caption = "Outbox"
        Me.navBarItem2.Name = "navBarItem2"
        Me.navBarItem2.SmallImageIndex = 1
        '
        'navBarItem3
        '
        Me.navBarItem3.CanDrag = False
        Me.navBarItem3.Caption = "Sent Items"
        Me.navBarItem3.Name = "navBarItem3"
        Me.navBarItem3.SmallImageIndex = 2
        '
        'navBarItem4
        '
        Me.navBarItem4.CanDrag = False
        Me.navBarItem4.Caption = "Deleted Items"
        Me.navBarItem4.Name = "navBarItem4"
        Me.navBarItem4.SmallImageIndex = 3
        '
        'navBarItem6
        '
        Me.navBarItem6.CanDrag = False
        Me.navBarItem6.Caption = "Recruitment Mail"
        Me.navBarItem6.Name = "navBarItem6"
        Me.navBarItem6.SmallImageIndex = 4
        '
        'imgLeftPane
        '
        Me.imgLeftPane.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgLeftPane.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgLeftPane.ImageStream = CType(resources.GetObject("imgLeftPane.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLeftPane.TransparentColor = System.Drawing.Color.Magenta
        '
        'Bar2
        '
        Me.Bar2.BarName = "Custom 3"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Custom 3"
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 3"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Custom 3"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Import Resume"
        Me.BarButtonItem5.Glyph = CType(resources.GetObject("BarButtonItem5.Glyph"), System.Drawing.Image)
        Me.BarButtonItem5.Id = 12
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barcmdRestore, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.miImportResume})
        Me.BarManager1.MaxItemId = 15
        '
        'barcmdRestore
        '
        Me.barcmdRestore.Caption = "Restore"
        Me.barcmdRestore.Glyph = CType(resources.GetObject("barcmdRestore.Glyph"), System.Drawing.Image)
        Me.barcmdRestore.Id = 6
        Me.barcmdRestore.Name = "barcmdRestore"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Id = 7
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "&Open"
        Me.BarButtonItem2.Glyph = CType(resources.GetObject("BarButtonItem2.Glyph"), System.Drawing.Image)
        Me.BarButtonItem2.Id = 9
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "&Save"
        Me.BarButtonItem3.Glyph = CType(resources.GetObject("BarButtonItem3.Glyph"), System.Drawing.Image)
        Me.BarButtonItem3.Id = 10
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "BarButtonItem4"
        Me.BarButtonItem4.Id = 11
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 13
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'miImportResume
        '
        Me.miImportResume.Caption = "Import Resume"
        Me.miImportResume.Glyph = CType(resources.GetObject("miImportResume.Glyph"), System.Drawing.Image)
        Me.miImportResume.Id = 14
        Me.miImportResume.Name = "miImportResume"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Location = New System.Drawing.Point(-226, 362)
        Me.PrintPreviewDialog1.MinimumSize = New System.Drawing.Size(375, 250)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog1.Visible = False
        '
        'popupRestoreDeleted
        '
        Me.popupRestoreDeleted.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barcmdRestore)})
        Me.popupRestoreDeleted.Manager = Me.BarManager1
        Me.popupRestoreDeleted.Name = "popupRestoreDeleted"
        '
        'popupAttachInbox
        '
        Me.popupAttachInbox.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.miImportResume, True)})
        Me.popupAttachInbox.Manager = Me.BarManager1
        Me.popupAttachInbox.Name = "popupAttachInbox"
        '
        'frmSendMail
        '
        Me.Controls.Add(Me.xtratabMailManagement)
        Me.Controls.Add(Me.navBarControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSendMail"
        Me.Size = New System.Drawing.Size(1000, 528)
        CType(Me.grpclientDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpclientDesc.ResumeLayout(False)
        CType(Me.DateComple.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPosDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPositionLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtclientName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.grdToSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewSendTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabInbox.ResumeLayout(False)
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.htmlBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.listAttachmentInbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpInbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInbox.ResumeLayout(False)
        CType(Me.gridInbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewInbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptReadUnread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelComposeEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelComposeEmail.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.chkSelectAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.grpEmailDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEmailDetails.ResumeLayout(False)
        Me.txtBody.ResumeLayout(False)
        CType(Me.PopupControlContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.txtSubject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtratabMailManagement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtratabMailManagement.ResumeLayout(False)
        Me.XtraTabCompose.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.linkRemoveAttach.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.linkAddAttach.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBcc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabRecruit.ResumeLayout(False)
        Me.XtraTabOutbox.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.grdSent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewSent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptOutboxImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabSent.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.grdSentItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewSentItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptSentItemImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabDel.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.grdDeletedItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewDeletedItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptDeletedAttachImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupRestoreDeleted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupAttachInbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
