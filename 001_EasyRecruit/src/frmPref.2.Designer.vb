Partial Public Class frmPref
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPref))
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.TreeList1 = New DevExpress.XtraTreeList.TreeList
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.cmdTestCon = New DevExpress.XtraEditors.PanelControl
        Me.cmdApply = New DevExpress.XtraEditors.SimpleButton
        Me.cmdTest = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOk = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pnlServer = New DevExpress.XtraEditors.PanelControl
        Me.txtPop3 = New DevExpress.XtraEditors.TextEdit
        Me.txtSmtp = New DevExpress.XtraEditors.TextEdit
        Me.txtEmailPassword = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtyrname = New DevExpress.XtraEditors.TextEdit
        Me.txtFromEmailAdd = New DevExpress.XtraEditors.TextEdit
        Me.txtFromEmailName = New DevExpress.XtraEditors.TextEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtdnsServer = New DevExpress.XtraEditors.TextEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkSmartHost = New DevExpress.XtraEditors.CheckEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.Chk_Leave = New DevExpress.XtraEditors.CheckEdit
        Me.txtSmtpPort = New DevExpress.XtraEditors.TextEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPop3Port = New DevExpress.XtraEditors.TextEdit
        Me.chkDefaultPort = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.lbltitle = New System.Windows.Forms.Label
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.pnlGeneral = New DevExpress.XtraEditors.PanelControl
        Me.lblSymbol = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCursymbol = New System.Windows.Forms.Label
        Me.cmbCurrency = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbDate = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbTheme = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkRemPass = New DevExpress.XtraEditors.CheckEdit
        Me.pnlUser = New DevExpress.XtraEditors.PanelControl
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.txtPwd = New DevExpress.XtraEditors.TextEdit
        Me.txtUserNm = New DevExpress.XtraEditors.TextEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnlContainer = New DevExpress.XtraEditors.PanelControl
        Me.pnlRestore = New DevExpress.XtraEditors.PanelControl
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdRestore = New DevExpress.XtraEditors.SimpleButton
        Me.txtRestore = New DevExpress.XtraEditors.ButtonEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.picTranR = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.pnlBackup = New DevExpress.XtraEditors.PanelControl
        Me.cmdBackup = New DevExpress.XtraEditors.SimpleButton
        Me.txtBackupLoc = New DevExpress.XtraEditors.ButtonEdit
        Me.txtBackupNm = New DevExpress.XtraEditors.TextEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.picTran = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlReport = New DevExpress.XtraEditors.PanelControl
        Me.lblRighClick = New DevExpress.XtraEditors.LabelControl
        Me.rdHeader = New DevExpress.XtraEditors.RadioGroup
        Me.pnlFix = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.picFix = New DevExpress.XtraEditors.PictureEdit
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.pnlCustom = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtTitle2 = New DevExpress.XtraEditors.TextEdit
        Me.txtTitle1 = New DevExpress.XtraEditors.TextEdit
        Me.picCustom = New DevExpress.XtraEditors.PictureEdit
        Me.pnlInvoice = New DevExpress.XtraEditors.PanelControl
        Me.cmbLabel = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtEduCess = New DevExpress.XtraEditors.TextEdit
        Me.chkEduCess = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtServiceCharge = New DevExpress.XtraEditors.TextEdit
        Me.chkServicecharge = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtSalesTax = New DevExpress.XtraEditors.TextEdit
        Me.chkSalesTax = New DevExpress.XtraEditors.CheckEdit
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.miChange = New DevExpress.XtraBars.BarButtonItem
        Me.miClear = New DevExpress.XtraBars.BarButtonItem
        Me.popupImg = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdTestCon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmdTestCon.SuspendLayout()
        CType(Me.pnlServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlServer.SuspendLayout()
        CType(Me.txtPop3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmtp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtyrname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFromEmailAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFromEmailName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdnsServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSmartHost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chk_Leave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmtpPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPop3Port.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDefaultPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneral.SuspendLayout()
        CType(Me.cmbCurrency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTheme.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUser.SuspendLayout()
        CType(Me.txtPwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserNm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContainer.SuspendLayout()
        CType(Me.pnlRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRestore.SuspendLayout()
        CType(Me.txtRestore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBackup.SuspendLayout()
        CType(Me.txtBackupLoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBackupNm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReport.SuspendLayout()
        CType(Me.rdHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlFix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFix.SuspendLayout()
        CType(Me.picFix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCustom.SuspendLayout()
        CType(Me.txtTitle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCustom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInvoice.SuspendLayout()
        CType(Me.cmbLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEduCess.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEduCess.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceCharge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkServicecharge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalesTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSalesTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'TreeList1
        '
        Me.TreeList1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeList1.Appearance.Row.Options.UseFont = True
        Me.TreeList1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.TreeList1.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn1})
        Me.TreeList1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeList1.Location = New System.Drawing.Point(0, 0)
        Me.TreeList1.Name = "TreeList1"
        Me.TreeList1.BeginUnboundLoad()
        Me.TreeList1.AppendNode(New Object() {"General"}, -1)
        Me.TreeList1.AppendNode(New Object() {"Email Server"}, -1, 1, 1, -1)
        Me.TreeList1.AppendNode(New Object() {"User Details"}, -1, 2, 2, -1)
        Me.TreeList1.AppendNode(New Object() {"Backup"}, -1, 3, 3, -1)
        Me.TreeList1.AppendNode(New Object() {"Restore"}, -1, 4, 4, -1)
        Me.TreeList1.AppendNode(New Object() {"Invoice"}, -1, 5, 5, -1)
        Me.TreeList1.AppendNode(New Object() {"Report"}, -1, 6, 6, -1)
        Me.TreeList1.EndUnboundLoad()
        Me.TreeList1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.TreeList1.OptionsView.ShowButtons = False
        Me.TreeList1.OptionsView.ShowColumns = False
        Me.TreeList1.OptionsView.ShowHorzLines = False
        Me.TreeList1.OptionsView.ShowIndentAsRowStyle = True
        Me.TreeList1.OptionsView.ShowIndicator = False
        Me.TreeList1.OptionsView.ShowVertLines = False
        Me.TreeList1.RowHeight = 45
        Me.TreeList1.SelectImageList = Me.ImageCollection1
        Me.TreeList1.Size = New System.Drawing.Size(128, 336)
        Me.TreeList1.TabIndex = 0
        Me.TreeList1.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.Percent50
        Me.TreeList1.VertScrollVisibility = DevExpress.XtraTreeList.ScrollVisibility.Never
        '
        'TreeListColumn1
        '
        Me.TreeListColumn1.Caption = "TreeListColumn1"
        Me.TreeListColumn1.FieldName = "TreeListColumn1"
        Me.TreeListColumn1.MinWidth = 61
        Me.TreeListColumn1.Name = "TreeListColumn1"
        Me.TreeListColumn1.OptionsColumn.AllowEdit = False
        Me.TreeListColumn1.OptionsColumn.AllowMove = False
        Me.TreeListColumn1.OptionsColumn.AllowMoveToCustomizationForm = False
        Me.TreeListColumn1.OptionsColumn.AllowSize = False
        Me.TreeListColumn1.OptionsColumn.AllowSort = False
        Me.TreeListColumn1.OptionsColumn.FixedWidth = True
        Me.TreeListColumn1.OptionsColumn.ReadOnly = True
        Me.TreeListColumn1.VisibleIndex = 0
        '
        'cmdTestCon
        '
        Me.cmdTestCon.Controls.Add(Me.cmdApply)
        Me.cmdTestCon.Controls.Add(Me.cmdTest)
        Me.cmdTestCon.Controls.Add(Me.cmdOk)
        Me.cmdTestCon.Controls.Add(Me.cmdCancel)
        Me.cmdTestCon.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdTestCon.Location = New System.Drawing.Point(0, 336)
        Me.cmdTestCon.Name = "cmdTestCon"
        Me.cmdTestCon.Size = New System.Drawing.Size(498, 40)
        Me.cmdTestCon.TabIndex = 5
        Me.cmdTestCon.Text = "PanelControl1"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top + System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(413, 8)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 25)
        Me.cmdApply.TabIndex = 8
        Me.cmdApply.Text = "&Apply"
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top + System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(17, 8)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(96, 25)
        Me.cmdTest.TabIndex = 9
        Me.cmdTest.Text = "&Test Account"
        Me.cmdTest.Visible = False
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top + System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(255, 8)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top + System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(335, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'pnlServer
        '
        Me.pnlServer.Controls.Add(Me.txtPop3)
        Me.pnlServer.Controls.Add(Me.txtSmtp)
        Me.pnlServer.Controls.Add(Me.txtEmailPassword)
        Me.pnlServer.Controls.Add(Me.LabelControl8)
        Me.pnlServer.Controls.Add(Me.LabelControl5)
        Me.pnlServer.Controls.Add(Me.LabelControl4)
        Me.pnlServer.Controls.Add(Me.txtyrname)
        Me.pnlServer.Controls.Add(Me.txtFromEmailAdd)
        Me.pnlServer.Controls.Add(Me.txtFromEmailName)
        Me.pnlServer.Controls.Add(Me.Label14)
        Me.pnlServer.Controls.Add(Me.Label13)
        Me.pnlServer.Controls.Add(Me.Label12)
        Me.pnlServer.Controls.Add(Me.Label21)
        Me.pnlServer.Controls.Add(Me.Label10)
        Me.pnlServer.Controls.Add(Me.Label15)
        Me.pnlServer.Controls.Add(Me.txtdnsServer)
        Me.pnlServer.Controls.Add(Me.Label11)
        Me.pnlServer.Controls.Add(Me.chkSmartHost)
        Me.pnlServer.Controls.Add(Me.Label20)
        Me.pnlServer.Controls.Add(Me.Chk_Leave)
        Me.pnlServer.Controls.Add(Me.txtSmtpPort)
        Me.pnlServer.Controls.Add(Me.Label16)
        Me.pnlServer.Controls.Add(Me.txtPop3Port)
        Me.pnlServer.Controls.Add(Me.chkDefaultPort)
        Me.pnlServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlServer.Location = New System.Drawing.Point(2, 2)
        Me.pnlServer.Name = "pnlServer"
        Me.pnlServer.Size = New System.Drawing.Size(366, 292)
        Me.pnlServer.TabIndex = 3
        Me.pnlServer.Text = "PanelControl2"
        '
        'txtPop3
        '
        Me.txtPop3.EditValue = ""
        Me.txtPop3.EnterMoveNextControl = True
        Me.txtPop3.Location = New System.Drawing.Point(117, 189)
        Me.txtPop3.Name = "txtPop3"
        Me.txtPop3.Properties.MaxLength = 60
        Me.txtPop3.Size = New System.Drawing.Size(219, 20)
        Me.txtPop3.TabIndex = 13
        '
        'txtSmtp
        '
        Me.txtSmtp.EditValue = ""
        Me.txtSmtp.Enabled = False
        Me.txtSmtp.EnterMoveNextControl = True
        Me.txtSmtp.Location = New System.Drawing.Point(117, 127)
        Me.txtSmtp.Name = "txtSmtp"
        Me.txtSmtp.Properties.MaxLength = 60
        Me.txtSmtp.Size = New System.Drawing.Size(219, 20)
        Me.txtSmtp.TabIndex = 8
        '
        'txtEmailPassword
        '
        Me.txtEmailPassword.EditValue = ""
        Me.txtEmailPassword.EnterMoveNextControl = True
        Me.txtEmailPassword.Location = New System.Drawing.Point(117, 90)
        Me.txtEmailPassword.Name = "txtEmailPassword"
        Me.txtEmailPassword.Properties.MaxLength = 25
        Me.txtEmailPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtEmailPassword.Size = New System.Drawing.Size(219, 20)
        Me.txtEmailPassword.TabIndex = 7
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(11, 211)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(349, 13)
        Me.LabelControl8.TabIndex = 25
        Me.LabelControl8.Text = "Advanced Settings: _________________________________"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(11, 111)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(341, 16)
        Me.LabelControl5.TabIndex = 22
        Me.LabelControl5.Text = "Server Settings: ___________________________________"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(11, 7)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(349, 16)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "User Settings: _____________________________________"
        '
        'txtyrname
        '
        Me.txtyrname.EditValue = ""
        Me.txtyrname.EnterMoveNextControl = True
        Me.txtyrname.Location = New System.Drawing.Point(117, 24)
        Me.txtyrname.Name = "txtyrname"
        Me.txtyrname.Properties.MaxLength = 60
        Me.txtyrname.Size = New System.Drawing.Size(219, 20)
        Me.txtyrname.TabIndex = 2
        '
        'txtFromEmailAdd
        '
        Me.txtFromEmailAdd.EditValue = ""
        Me.txtFromEmailAdd.EnterMoveNextControl = True
        Me.txtFromEmailAdd.Location = New System.Drawing.Point(117, 68)
        Me.txtFromEmailAdd.Name = "txtFromEmailAdd"
        Me.txtFromEmailAdd.Properties.MaxLength = 60
        Me.txtFromEmailAdd.Size = New System.Drawing.Size(219, 20)
        Me.txtFromEmailAdd.TabIndex = 5
        '
        'txtFromEmailName
        '
        Me.txtFromEmailName.EditValue = ""
        Me.txtFromEmailName.EnterMoveNextControl = True
        Me.txtFromEmailName.Location = New System.Drawing.Point(117, 46)
        Me.txtFromEmailName.Name = "txtFromEmailName"
        Me.txtFromEmailName.Properties.MaxLength = 60
        Me.txtFromEmailName.Size = New System.Drawing.Size(219, 20)
        Me.txtFromEmailName.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(47, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 16)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "* Password:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(24, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 16)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "* Email Address:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(39, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 16)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "* User Name:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(39, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 16)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "* Your Name:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 16)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "* Smart SMTP host:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(37, 150)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 16)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "* DNS Server:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtdnsServer
        '
        Me.txtdnsServer.EditValue = ""
        Me.txtdnsServer.EnterMoveNextControl = True
        Me.txtdnsServer.Location = New System.Drawing.Point(117, 149)
        Me.txtdnsServer.Name = "txtdnsServer"
        Me.txtdnsServer.Properties.MaxLength = 60
        Me.txtdnsServer.Size = New System.Drawing.Size(219, 20)
        Me.txtdnsServer.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(28, 190)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 16)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "* POP3  Server:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSmartHost
        '
        Me.chkSmartHost.Location = New System.Drawing.Point(114, 170)
        Me.chkSmartHost.Name = "chkSmartHost"
        Me.chkSmartHost.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSmartHost.Properties.Appearance.Options.UseFont = True
        Me.chkSmartHost.Properties.Caption = "Use smart host"
        Me.chkSmartHost.Size = New System.Drawing.Size(96, 19)
        Me.chkSmartHost.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(42, 230)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 16)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "* SMTP Port:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Chk_Leave
        '
        Me.Chk_Leave.Location = New System.Drawing.Point(114, 268)
        Me.Chk_Leave.Name = "Chk_Leave"
        Me.Chk_Leave.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Leave.Properties.Appearance.Options.UseFont = True
        Me.Chk_Leave.Properties.Caption = " Leave a copy on mail server"
        Me.Chk_Leave.Size = New System.Drawing.Size(158, 19)
        Me.Chk_Leave.TabIndex = 19
        '
        'txtSmtpPort
        '
        Me.txtSmtpPort.EditValue = ""
        Me.txtSmtpPort.EnterMoveNextControl = True
        Me.txtSmtpPort.Location = New System.Drawing.Point(117, 229)
        Me.txtSmtpPort.Name = "txtSmtpPort"
        Me.txtSmtpPort.Properties.MaxLength = 9
        Me.txtSmtpPort.Size = New System.Drawing.Size(75, 20)
        Me.txtSmtpPort.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(189, 231)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 16)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "* POP3  Port:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPop3Port
        '
        Me.txtPop3Port.EditValue = ""
        Me.txtPop3Port.EnterMoveNextControl = True
        Me.txtPop3Port.Location = New System.Drawing.Point(264, 229)
        Me.txtPop3Port.Name = "txtPop3Port"
        Me.txtPop3Port.Properties.MaxLength = 9
        Me.txtPop3Port.Size = New System.Drawing.Size(72, 20)
        Me.txtPop3Port.TabIndex = 17
        '
        'chkDefaultPort
        '
        Me.chkDefaultPort.Location = New System.Drawing.Point(114, 251)
        Me.chkDefaultPort.Name = "chkDefaultPort"
        Me.chkDefaultPort.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultPort.Properties.Appearance.Options.UseFont = True
        Me.chkDefaultPort.Properties.Caption = " Use default port"
        Me.chkDefaultPort.Size = New System.Drawing.Size(106, 19)
        Me.chkDefaultPort.TabIndex = 18
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.Orange
        Me.PanelControl3.Appearance.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.PanelControl3.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.lbltitle)
        Me.PanelControl3.Controls.Add(Me.PictureEdit1)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(128, 0)
        Me.PanelControl3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PanelControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(370, 40)
        Me.PanelControl3.TabIndex = 4
        Me.PanelControl3.Text = "PanelControl3"
        '
        'lbltitle
        '
        Me.lbltitle.BackColor = System.Drawing.Color.Transparent
        Me.lbltitle.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbltitle.Location = New System.Drawing.Point(45, 8)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(232, 24)
        Me.lbltitle.TabIndex = 13
        Me.lbltitle.Text = "General"
        Me.lbltitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = resources.GetObject("PictureEdit1.EditValue")
        Me.PictureEdit1.Location = New System.Drawing.Point(8, 4)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.ShowMenu = False
        Me.PictureEdit1.Size = New System.Drawing.Size(32, 32)
        Me.PictureEdit1.TabIndex = 0
        '
        'pnlGeneral
        '
        Me.pnlGeneral.Controls.Add(Me.lblSymbol)
        Me.pnlGeneral.Controls.Add(Me.Label2)
        Me.pnlGeneral.Controls.Add(Me.Label1)
        Me.pnlGeneral.Controls.Add(Me.Label3)
        Me.pnlGeneral.Controls.Add(Me.lblCursymbol)
        Me.pnlGeneral.Controls.Add(Me.cmbCurrency)
        Me.pnlGeneral.Controls.Add(Me.cmbDate)
        Me.pnlGeneral.Controls.Add(Me.cmbTheme)
        Me.pnlGeneral.Controls.Add(Me.Label4)
        Me.pnlGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneral.Location = New System.Drawing.Point(2, 2)
        Me.pnlGeneral.Name = "pnlGeneral"
        Me.pnlGeneral.Size = New System.Drawing.Size(366, 292)
        Me.pnlGeneral.TabIndex = 1
        Me.pnlGeneral.Text = "PanelControl1"
        '
        'lblSymbol
        '
        Me.lblSymbol.Location = New System.Drawing.Point(65, 175)
        Me.lblSymbol.Name = "lblSymbol"
        Me.lblSymbol.Size = New System.Drawing.Size(96, 20)
        Me.lblSymbol.TabIndex = 1
        Me.lblSymbol.Text = "Currency Symbol:"
        Me.lblSymbol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(49, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Default Date Format:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(61, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Current Skin Style:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(-88, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Select Theme:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCursymbol
        '
        Me.lblCursymbol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCursymbol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCursymbol.Location = New System.Drawing.Point(169, 175)
        Me.lblCursymbol.Name = "lblCursymbol"
        Me.lblCursymbol.Size = New System.Drawing.Size(63, 20)
        Me.lblCursymbol.TabIndex = 2
        Me.lblCursymbol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Location = New System.Drawing.Point(169, 149)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCurrency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCurrency.Size = New System.Drawing.Size(155, 20)
        Me.cmbCurrency.TabIndex = 4
        '
        'cmbDate
        '
        Me.cmbDate.Location = New System.Drawing.Point(169, 123)
        Me.cmbDate.Name = "cmbDate"
        Me.cmbDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDate.Size = New System.Drawing.Size(155, 20)
        Me.cmbDate.TabIndex = 3
        '
        'cmbTheme
        '
        Me.cmbTheme.EditValue = ""
        Me.cmbTheme.Location = New System.Drawing.Point(169, 97)
        Me.cmbTheme.Name = "cmbTheme"
        Me.cmbTheme.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTheme.Properties.Items.AddRange(New Object() {"Caramel", "The Asphalt World", "iMaginary"})
        Me.cmbTheme.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTheme.Size = New System.Drawing.Size(155, 20)
        Me.cmbTheme.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(41, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Default Currency:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRemPass
        '
        Me.chkRemPass.Location = New System.Drawing.Point(67, 170)
        Me.chkRemPass.Name = "chkRemPass"
        Me.chkRemPass.Properties.Caption = "Remember my user name and password"
        Me.chkRemPass.Size = New System.Drawing.Size(232, 19)
        Me.chkRemPass.TabIndex = 2
        '
        'pnlUser
        '
        Me.pnlUser.Controls.Add(Me.LinkLabel1)
        Me.pnlUser.Controls.Add(Me.txtPwd)
        Me.pnlUser.Controls.Add(Me.txtUserNm)
        Me.pnlUser.Controls.Add(Me.Label7)
        Me.pnlUser.Controls.Add(Me.Label6)
        Me.pnlUser.Controls.Add(Me.chkRemPass)
        Me.pnlUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUser.Location = New System.Drawing.Point(2, 2)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Size = New System.Drawing.Size(366, 292)
        Me.pnlUser.TabIndex = 6
        Me.pnlUser.Text = "PanelControl1"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(248, 264)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 16)
        Me.LinkLabel1.TabIndex = 29
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Change Password"
        '
        'txtPwd
        '
        Me.txtPwd.EditValue = "admin"
        Me.txtPwd.Location = New System.Drawing.Point(144, 131)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.Properties.ReadOnly = True
        Me.txtPwd.Size = New System.Drawing.Size(119, 20)
        Me.txtPwd.TabIndex = 1
        '
        'txtUserNm
        '
        Me.txtUserNm.EditValue = "Admin"
        Me.txtUserNm.Location = New System.Drawing.Point(144, 104)
        Me.txtUserNm.Name = "txtUserNm"
        Me.txtUserNm.Properties.ReadOnly = True
        Me.txtUserNm.Size = New System.Drawing.Size(119, 20)
        Me.txtUserNm.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(67, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "User Name:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(67, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Password:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlContainer
        '
        Me.pnlContainer.Controls.Add(Me.pnlUser)
        Me.pnlContainer.Controls.Add(Me.pnlRestore)
        Me.pnlContainer.Controls.Add(Me.pnlBackup)
        Me.pnlContainer.Controls.Add(Me.pnlReport)
        Me.pnlContainer.Controls.Add(Me.pnlGeneral)
        Me.pnlContainer.Controls.Add(Me.pnlServer)
        Me.pnlContainer.Controls.Add(Me.pnlInvoice)
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Location = New System.Drawing.Point(128, 40)
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlContainer.Size = New System.Drawing.Size(370, 296)
        Me.pnlContainer.TabIndex = 7
        Me.pnlContainer.Text = "PanelControl1"
        '
        'pnlRestore
        '
        Me.pnlRestore.Controls.Add(Me.Label18)
        Me.pnlRestore.Controls.Add(Me.cmdRestore)
        Me.pnlRestore.Controls.Add(Me.txtRestore)
        Me.pnlRestore.Controls.Add(Me.Label17)
        Me.pnlRestore.Controls.Add(Me.picTranR)
        Me.pnlRestore.Controls.Add(Me.Label19)
        Me.pnlRestore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRestore.Location = New System.Drawing.Point(2, 2)
        Me.pnlRestore.Name = "pnlRestore"
        Me.pnlRestore.Size = New System.Drawing.Size(366, 292)
        Me.pnlRestore.TabIndex = 8
        Me.pnlRestore.Text = "PanelControl1"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(352, 32)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "(Note: Current database will be replaced with selected backup file.)"
        '
        'cmdRestore
        '
        Me.cmdRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top + System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRestore.Location = New System.Drawing.Point(271, 119)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(75, 25)
        Me.cmdRestore.TabIndex = 1
        Me.cmdRestore.Text = "Start"
        '
        'txtRestore
        '
        Me.txtRestore.Location = New System.Drawing.Point(16, 94)
        Me.txtRestore.Name = "txtRestore"
        Me.txtRestore.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtRestore.Properties.ReadOnly = True
        Me.txtRestore.Size = New System.Drawing.Size(328, 20)
        Me.txtRestore.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 16)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Select backup file (*.ber):"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTranR
        '
        Me.picTranR.BackColor = System.Drawing.Color.Transparent
        Me.picTranR.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.picTranR.ForeColor = System.Drawing.Color.Black
        Me.picTranR.Image = CType(resources.GetObject("picTranR.Image"), System.Drawing.Image)
        Me.picTranR.Location = New System.Drawing.Point(48, 176)
        Me.picTranR.Name = "picTranR"
        Me.picTranR.Size = New System.Drawing.Size(265, 60)
        Me.picTranR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTranR.TabIndex = 17
        Me.picTranR.TabStop = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(11, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(312, 15)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "This option will restore entire data, emails and resumes."
        '
        'pnlBackup
        '
        Me.pnlBackup.Controls.Add(Me.cmdBackup)
        Me.pnlBackup.Controls.Add(Me.txtBackupLoc)
        Me.pnlBackup.Controls.Add(Me.txtBackupNm)
        Me.pnlBackup.Controls.Add(Me.Label9)
        Me.pnlBackup.Controls.Add(Me.Label8)
        Me.pnlBackup.Controls.Add(Me.picTran)
        Me.pnlBackup.Controls.Add(Me.Label5)
        Me.pnlBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBackup.Location = New System.Drawing.Point(2, 2)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(366, 292)
        Me.pnlBackup.TabIndex = 7
        Me.pnlBackup.Text = "PanelControl1"
        '
        'cmdBackup
        '
        Me.cmdBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top + System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBackup.Location = New System.Drawing.Point(278, 123)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(75, 25)
        Me.cmdBackup.TabIndex = 22
        Me.cmdBackup.Text = "Start"
        '
        'txtBackupLoc
        '
        Me.txtBackupLoc.Location = New System.Drawing.Point(96, 98)
        Me.txtBackupLoc.Name = "txtBackupLoc"
        Me.txtBackupLoc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtBackupLoc.Properties.ReadOnly = True
        Me.txtBackupLoc.Size = New System.Drawing.Size(256, 20)
        Me.txtBackupLoc.TabIndex = 21
        '
        'txtBackupNm
        '
        Me.txtBackupNm.Location = New System.Drawing.Point(96, 74)
        Me.txtBackupNm.Name = "txtBackupNm"
        Me.txtBackupNm.Properties.MaxLength = 100
        Me.txtBackupNm.Size = New System.Drawing.Size(256, 20)
        Me.txtBackupNm.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 16)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Backup Location:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 16)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Backup Name:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTran
        '
        Me.picTran.BackColor = System.Drawing.Color.Transparent
        Me.picTran.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.picTran.ForeColor = System.Drawing.Color.Black
        Me.picTran.Image = CType(resources.GetObject("picTran.Image"), System.Drawing.Image)
        Me.picTran.Location = New System.Drawing.Point(72, 192)
        Me.picTran.Name = "picTran"
        Me.picTran.Size = New System.Drawing.Size(265, 60)
        Me.picTran.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTran.TabIndex = 17
        Me.picTran.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(344, 32)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "This option will create a backup file of entire data, emails and resumes to a Loc" & _
            "al/Network location."
        '
        'pnlReport
        '
        Me.pnlReport.Controls.Add(Me.lblRighClick)
        Me.pnlReport.Controls.Add(Me.rdHeader)
        Me.pnlReport.Controls.Add(Me.pnlFix)
        Me.pnlReport.Controls.Add(Me.pnlCustom)
        Me.pnlReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReport.Location = New System.Drawing.Point(2, 2)
        Me.pnlReport.Name = "pnlReport"
        Me.pnlReport.Size = New System.Drawing.Size(366, 292)
        Me.pnlReport.TabIndex = 10
        Me.pnlReport.Text = "PanelControl4"
        '
        'lblRighClick
        '
        Me.lblRighClick.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRighClick.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.lblRighClick.Appearance.Options.UseFont = True
        Me.lblRighClick.Appearance.Options.UseForeColor = True
        Me.lblRighClick.Location = New System.Drawing.Point(181, 270)
        Me.lblRighClick.Name = "lblRighClick"
        Me.lblRighClick.Size = New System.Drawing.Size(184, 16)
        Me.lblRighClick.TabIndex = 20
        Me.lblRighClick.Text = "Right click on the image to change it."
        '
        'rdHeader
        '
        Me.rdHeader.Location = New System.Drawing.Point(19, 9)
        Me.rdHeader.Name = "rdHeader"
        Me.rdHeader.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdHeader.Properties.Appearance.Options.UseBackColor = True
        Me.rdHeader.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdHeader.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "None"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Fixed Header"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Custom Header")})
        Me.rdHeader.Size = New System.Drawing.Size(333, 32)
        Me.rdHeader.TabIndex = 0
        '
        'pnlFix
        '
        Me.pnlFix.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlFix.Controls.Add(Me.LabelControl6)
        Me.pnlFix.Controls.Add(Me.picFix)
        Me.pnlFix.Location = New System.Drawing.Point(8, 56)
        Me.pnlFix.Name = "pnlFix"
        Me.pnlFix.Size = New System.Drawing.Size(352, 168)
        Me.pnlFix.TabIndex = 19
        Me.pnlFix.Text = "pnlFix"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(144, 96)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(200, 16)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "Maximum image size: (660Wx90H) pixels"
        '
        'picFix
        '
        Me.picFix.Location = New System.Drawing.Point(0, 0)
        Me.picFix.Name = "picFix"
        Me.picFix.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.picFix.Properties.ShowMenu = False
        Me.picFix.Size = New System.Drawing.Size(352, 90)
        Me.picFix.TabIndex = 0
        Me.picFix.ToolTip = "Right click here to change the image"
        Me.picFix.ToolTipController = Me.ToolTipController1
        '
        'pnlCustom
        '
        Me.pnlCustom.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCustom.Controls.Add(Me.LabelControl7)
        Me.pnlCustom.Controls.Add(Me.txtTitle2)
        Me.pnlCustom.Controls.Add(Me.txtTitle1)
        Me.pnlCustom.Controls.Add(Me.picCustom)
        Me.pnlCustom.Location = New System.Drawing.Point(8, 48)
        Me.pnlCustom.Name = "pnlCustom"
        Me.pnlCustom.Size = New System.Drawing.Size(352, 152)
        Me.pnlCustom.TabIndex = 18
        Me.pnlCustom.Text = "pnlCustom"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(12, 100)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(200, 16)
        Me.LabelControl7.TabIndex = 4
        Me.LabelControl7.Text = "Maximum image size: (60Wx60H) pixels"
        '
        'txtTitle2
        '
        Me.txtTitle2.EditValue = "Street No, Address Line-1, Address Line-2, City-State,ZipCode Country"
        Me.txtTitle2.Location = New System.Drawing.Point(80, 59)
        Me.txtTitle2.Name = "txtTitle2"
        Me.txtTitle2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle2.Properties.Appearance.Options.UseFont = True
        Me.txtTitle2.Properties.MaxLength = 145
        Me.txtTitle2.Size = New System.Drawing.Size(264, 25)
        Me.txtTitle2.TabIndex = 2
        '
        'txtTitle1
        '
        Me.txtTitle1.EditValue = "Easy Recruit"
        Me.txtTitle1.Location = New System.Drawing.Point(80, 25)
        Me.txtTitle1.Name = "txtTitle1"
        Me.txtTitle1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle1.Properties.Appearance.Options.UseFont = True
        Me.txtTitle1.Properties.MaxLength = 48
        Me.txtTitle1.Size = New System.Drawing.Size(264, 32)
        Me.txtTitle1.TabIndex = 1
        '
        'picCustom
        '
        Me.picCustom.EditValue = resources.GetObject("picCustom.EditValue")
        Me.picCustom.Location = New System.Drawing.Point(12, 25)
        Me.picCustom.Name = "picCustom"
        Me.picCustom.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.picCustom.Properties.ShowMenu = False
        Me.picCustom.Size = New System.Drawing.Size(60, 60)
        Me.picCustom.TabIndex = 0
        Me.picCustom.ToolTip = "Right click here to change the image"
        Me.picCustom.ToolTipController = Me.ToolTipController1
        '
        'pnlInvoice
        '
        Me.pnlInvoice.Controls.Add(Me.cmbLabel)
        Me.pnlInvoice.Controls.Add(Me.LabelControl3)
        Me.pnlInvoice.Controls.Add(Me.txtEduCess)
        Me.pnlInvoice.Controls.Add(Me.chkEduCess)
        Me.pnlInvoice.Controls.Add(Me.LabelControl2)
        Me.pnlInvoice.Controls.Add(Me.txtServiceCharge)
        Me.pnlInvoice.Controls.Add(Me.chkServicecharge)
        Me.pnlInvoice.Controls.Add(Me.LabelControl1)
        Me.pnlInvoice.Controls.Add(Me.txtSalesTax)
        Me.pnlInvoice.Controls.Add(Me.chkSalesTax)
        Me.pnlInvoice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInvoice.Location = New System.Drawing.Point(2, 2)
        Me.pnlInvoice.Name = "pnlInvoice"
        Me.pnlInvoice.Size = New System.Drawing.Size(366, 292)
        Me.pnlInvoice.TabIndex = 9
        Me.pnlInvoice.Text = "PanelControl1"
        '
        'cmbLabel
        '
        Me.cmbLabel.EditValue = "Sales Tax"
        Me.cmbLabel.Location = New System.Drawing.Point(85, 112)
        Me.cmbLabel.Name = "cmbLabel"
        Me.cmbLabel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLabel.Properties.Items.AddRange(New Object() {"Sales Tax", "VAT", "GST/PST"})
        Me.cmbLabel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLabel.Size = New System.Drawing.Size(80, 20)
        Me.cmbLabel.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(287, 160)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "%"
        '
        'txtEduCess
        '
        Me.txtEduCess.Location = New System.Drawing.Point(175, 160)
        Me.txtEduCess.Name = "txtEduCess"
        Me.txtEduCess.Properties.Mask.EditMask = "\d?\d?\.\d?\d?"
        Me.txtEduCess.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEduCess.Properties.MaxLength = 5
        Me.txtEduCess.Size = New System.Drawing.Size(104, 20)
        Me.txtEduCess.TabIndex = 6
        '
        'chkEduCess
        '
        Me.chkEduCess.Location = New System.Drawing.Point(63, 160)
        Me.chkEduCess.Name = "chkEduCess"
        Me.chkEduCess.Properties.Caption = " Education Cess:"
        Me.chkEduCess.Size = New System.Drawing.Size(104, 19)
        Me.chkEduCess.TabIndex = 5
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(287, 136)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "%"
        '
        'txtServiceCharge
        '
        Me.txtServiceCharge.Location = New System.Drawing.Point(175, 136)
        Me.txtServiceCharge.Name = "txtServiceCharge"
        Me.txtServiceCharge.Properties.Mask.EditMask = "\d?\d?\.\d?\d?"
        Me.txtServiceCharge.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtServiceCharge.Properties.MaxLength = 5
        Me.txtServiceCharge.Size = New System.Drawing.Size(104, 20)
        Me.txtServiceCharge.TabIndex = 4
        '
        'chkServicecharge
        '
        Me.chkServicecharge.Location = New System.Drawing.Point(63, 136)
        Me.chkServicecharge.Name = "chkServicecharge"
        Me.chkServicecharge.Properties.Caption = " Service Charge:"
        Me.chkServicecharge.Size = New System.Drawing.Size(113, 19)
        Me.chkServicecharge.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(287, 112)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(16, 16)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "%"
        '
        'txtSalesTax
        '
        Me.txtSalesTax.Location = New System.Drawing.Point(175, 112)
        Me.txtSalesTax.Name = "txtSalesTax"
        Me.txtSalesTax.Properties.Mask.EditMask = "\d?\d?\.\d?\d?"
        Me.txtSalesTax.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtSalesTax.Properties.MaxLength = 5
        Me.txtSalesTax.Size = New System.Drawing.Size(104, 20)
        Me.txtSalesTax.TabIndex = 2
        '
        'chkSalesTax
        '
        Me.chkSalesTax.Location = New System.Drawing.Point(63, 112)
        Me.chkSalesTax.Name = "chkSalesTax"
        Me.chkSalesTax.Properties.Caption = ""
        Me.chkSalesTax.Size = New System.Drawing.Size(24, 19)
        Me.chkSalesTax.TabIndex = 0
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.miChange, Me.miClear})
        Me.BarManager1.MaxItemId = 2
        '
        'miChange
        '
        Me.miChange.Caption = "&Change"
        Me.miChange.Glyph = CType(resources.GetObject("miChange.Glyph"), System.Drawing.Image)
        Me.miChange.Id = 0
        Me.miChange.Name = "miChange"
        '
        'miClear
        '
        Me.miClear.Caption = "C&lear"
        Me.miClear.Glyph = CType(resources.GetObject("miClear.Glyph"), System.Drawing.Image)
        Me.miClear.Id = 1
        Me.miClear.Name = "miClear"
        '
        'popupImg
        '
        Me.popupImg.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miChange), New DevExpress.XtraBars.LinkPersistInfo(Me.miClear)})
        Me.popupImg.Manager = Me.BarManager1
        Me.popupImg.Name = "popupImg"
        '
        'frmPref
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(498, 376)
        Me.Controls.Add(Me.pnlContainer)
        Me.Controls.Add(Me.PanelControl3)
        Me.Controls.Add(Me.TreeList1)
        Me.Controls.Add(Me.cmdTestCon)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPref"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdTestCon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmdTestCon.ResumeLayout(False)
        CType(Me.pnlServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlServer.ResumeLayout(False)
        CType(Me.txtPop3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmtp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtyrname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFromEmailAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFromEmailName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdnsServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSmartHost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chk_Leave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmtpPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPop3Port.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDefaultPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneral.ResumeLayout(False)
        CType(Me.cmbCurrency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTheme.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUser.ResumeLayout(False)
        CType(Me.txtPwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserNm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContainer.ResumeLayout(False)
        CType(Me.pnlRestore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRestore.ResumeLayout(False)
        CType(Me.txtRestore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBackup.ResumeLayout(False)
        CType(Me.txtBackupLoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBackupNm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReport.ResumeLayout(False)
        CType(Me.rdHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlFix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFix.ResumeLayout(False)
        CType(Me.picFix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCustom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCustom.ResumeLayout(False)
        CType(Me.txtTitle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCustom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInvoice.ResumeLayout(False)
        CType(Me.cmbLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEduCess.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEduCess.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkServicecharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalesTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSalesTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
