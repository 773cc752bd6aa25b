<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClient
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

    Friend WithEvents txtCountry As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents viewContact As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmdFolAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents txtWebSite As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdFolEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdConAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdFolDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grdFollowUp As DevExpress.XtraGrid.GridControl
    Friend WithEvents cmdConEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdConDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents grdContract As DevExpress.XtraGrid.GridControl
    Friend WithEvents grbFollowUp As DevExpress.XtraEditors.GroupControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents viewContract As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents grdContact As DevExpress.XtraGrid.GridControl
    Friend WithEvents grbContract As DevExpress.XtraEditors.GroupControl
    Friend WithEvents barFollowup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents barWorkDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtPin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblHL As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtIndustryType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdContactAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents viewFollowUp As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdContactDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents grbContact As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents txtAdd3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAdd2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAdd1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdGenClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdGenSave As DevExpress.XtraEditors.SimpleButton

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.cmdGenSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdGenClose = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.txtIndustryType = New DevExpress.XtraEditors.TextEdit
        Me.grbContact = New DevExpress.XtraEditors.GroupControl
        Me.grdContact = New DevExpress.XtraGrid.GridControl
        Me.viewContact = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.cmdContactDelete = New DevExpress.XtraEditors.SimpleButton
        Me.cmdContactAdd = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtCountry = New DevExpress.XtraEditors.TextEdit
        Me.txtState = New DevExpress.XtraEditors.TextEdit
        Me.txtCity = New DevExpress.XtraEditors.TextEdit
        Me.txtPin = New DevExpress.XtraEditors.TextEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAdd1 = New DevExpress.XtraEditors.TextEdit
        Me.txtAdd2 = New DevExpress.XtraEditors.TextEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtAdd3 = New DevExpress.XtraEditors.TextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit
        Me.txtFax = New DevExpress.XtraEditors.TextEdit
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtWebSite = New DevExpress.XtraEditors.TextEdit
        Me.txtCompany = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.grbContract = New DevExpress.XtraEditors.GroupControl
        Me.grdContract = New DevExpress.XtraGrid.GridControl
        Me.viewContract = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblHL = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.cmdConAdd = New DevExpress.XtraEditors.SimpleButton
        Me.cmdConEdit = New DevExpress.XtraEditors.SimpleButton
        Me.cmdConDelete = New DevExpress.XtraEditors.SimpleButton
        Me.grbFollowUp = New DevExpress.XtraEditors.GroupControl
        Me.grdFollowUp = New DevExpress.XtraGrid.GridControl
        Me.viewFollowUp = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.cmdFolEdit = New DevExpress.XtraEditors.SimpleButton
        Me.cmdFolDelete = New DevExpress.XtraEditors.SimpleButton
        Me.cmdFolAdd = New DevExpress.XtraEditors.SimpleButton
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.barFollowup = New DevExpress.XtraBars.BarButtonItem
        Me.barWorkDone = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.txtIndustryType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grbContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbContact.SuspendLayout()
        CType(Me.grdContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebSite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.grbContract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbContract.SuspendLayout()
        CType(Me.grdContract, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewContract, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.grbFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbFollowUp.SuspendLayout()
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdGenSave
        '
        Me.cmdGenSave.Location = New System.Drawing.Point(468, 477)
        Me.cmdGenSave.Name = "cmdGenSave"
        Me.cmdGenSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdGenSave.TabIndex = 1
        Me.cmdGenSave.Text = "Save"
        '
        'cmdGenClose
        '
        Me.cmdGenClose.Location = New System.Drawing.Point(546, 477)
        Me.cmdGenClose.Name = "cmdGenClose"
        Me.cmdGenClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdGenClose.TabIndex = 2
        Me.cmdGenClose.Text = "Cancel"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Location = New System.Drawing.Point(1, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(632, 472)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.TabStop = False
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.txtIndustryType)
        Me.XtraTabPage1.Controls.Add(Me.grbContact)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.txtCompany)
        Me.XtraTabPage1.Controls.Add(Me.Label1)
        Me.XtraTabPage1.Controls.Add(Me.Label2)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(623, 442)
        Me.XtraTabPage1.Text = "Client Details"
        '
        'txtIndustryType
        '
        Me.txtIndustryType.Location = New System.Drawing.Point(107, 32)
        Me.txtIndustryType.Name = "txtIndustryType"
        Me.txtIndustryType.Properties.ReadOnly = True
        Me.txtIndustryType.Size = New System.Drawing.Size(287, 20)
        Me.txtIndustryType.TabIndex = 1
        '
        'grbContact
        '
        Me.grbContact.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grbContact.AppearanceCaption.Options.UseFont = True
        Me.grbContact.Controls.Add(Me.grdContact)
        Me.grbContact.Controls.Add(Me.PanelControl5)
        Me.grbContact.Location = New System.Drawing.Point(6, 257)
        Me.grbContact.Name = "grbContact"
        Me.grbContact.Size = New System.Drawing.Size(610, 178)
        Me.grbContact.TabIndex = 4
        Me.grbContact.Text = "Contact Person Details"
        '
        'grdContact
        '
        Me.grdContact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContact.EmbeddedNavigator.Name = ""
        Me.grdContact.Location = New System.Drawing.Point(2, 20)
        Me.grdContact.MainView = Me.viewContact
        Me.grdContact.Name = "grdContact"
        Me.grdContact.Size = New System.Drawing.Size(606, 124)
        Me.grdContact.TabIndex = 0
        Me.grdContact.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewContact})
        '
        'viewContact
        '
        Me.viewContact.GridControl = Me.grdContact
        Me.viewContact.Name = "viewContact"
        Me.viewContact.OptionsBehavior.Editable = False
        Me.viewContact.OptionsDetail.EnableMasterViewMode = False
        Me.viewContact.OptionsView.ShowGroupPanel = False
        Me.viewContact.OptionsView.ShowIndicator = False
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.cmdContactDelete)
        Me.PanelControl5.Controls.Add(Me.cmdContactAdd)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl5.Location = New System.Drawing.Point(2, 144)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(606, 32)
        Me.PanelControl5.TabIndex = 0
        Me.PanelControl5.Text = "PanelControl5"
        '
        'cmdContactDelete
        '
        Me.cmdContactDelete.ImageIndex = 2
        Me.cmdContactDelete.Location = New System.Drawing.Point(537, 4)
        Me.cmdContactDelete.Name = "cmdContactDelete"
        Me.cmdContactDelete.Size = New System.Drawing.Size(62, 25)
        Me.cmdContactDelete.TabIndex = 1
        Me.cmdContactDelete.Text = "Remove"
        '
        'cmdContactAdd
        '
        Me.cmdContactAdd.ImageIndex = 1
        Me.cmdContactAdd.Location = New System.Drawing.Point(475, 4)
        Me.cmdContactAdd.Name = "cmdContactAdd"
        Me.cmdContactAdd.Size = New System.Drawing.Size(62, 25)
        Me.cmdContactAdd.TabIndex = 0
        Me.cmdContactAdd.Text = "Add"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.txtCountry)
        Me.GroupControl2.Controls.Add(Me.txtState)
        Me.GroupControl2.Controls.Add(Me.txtCity)
        Me.GroupControl2.Controls.Add(Me.txtPin)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.txtAdd1)
        Me.GroupControl2.Controls.Add(Me.txtAdd2)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Controls.Add(Me.txtAdd3)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Controls.Add(Me.Label13)
        Me.GroupControl2.Controls.Add(Me.Label11)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 61)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(322, 192)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Contact Address"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(95, 143)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Properties.ReadOnly = True
        Me.txtCountry.Size = New System.Drawing.Size(219, 20)
        Me.txtCountry.TabIndex = 5
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(95, 120)
        Me.txtState.Name = "txtState"
        Me.txtState.Properties.ReadOnly = True
        Me.txtState.Size = New System.Drawing.Size(219, 20)
        Me.txtState.TabIndex = 4
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(95, 96)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Properties.ReadOnly = True
        Me.txtCity.Size = New System.Drawing.Size(219, 20)
        Me.txtCity.TabIndex = 3
        '
        'txtPin
        '
        Me.txtPin.Location = New System.Drawing.Point(95, 168)
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Properties.MaxLength = 15
        Me.txtPin.Size = New System.Drawing.Size(219, 20)
        Me.txtPin.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(-9, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "* State/County:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAdd1
        '
        Me.txtAdd1.Location = New System.Drawing.Point(95, 24)
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Properties.MaxLength = 34
        Me.txtAdd1.Size = New System.Drawing.Size(219, 20)
        Me.txtAdd1.TabIndex = 0
        '
        'txtAdd2
        '
        Me.txtAdd2.Location = New System.Drawing.Point(95, 48)
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Properties.MaxLength = 34
        Me.txtAdd2.Size = New System.Drawing.Size(219, 20)
        Me.txtAdd2.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 20)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Address 2:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAdd3
        '
        Me.txtAdd3.Location = New System.Drawing.Point(95, 72)
        Me.txtAdd3.Name = "txtAdd3"
        Me.txtAdd3.Properties.MaxLength = 34
        Me.txtAdd3.Size = New System.Drawing.Size(219, 20)
        Me.txtAdd3.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "*Address 1:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 20)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Address 3:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(47, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 20)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "* City:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(31, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 20)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "* Country:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(-11, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 20)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Zip/Postal Code:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.Label20)
        Me.GroupControl1.Controls.Add(Me.Label21)
        Me.GroupControl1.Controls.Add(Me.txtPhone)
        Me.GroupControl1.Controls.Add(Me.txtFax)
        Me.GroupControl1.Controls.Add(Me.txtEmail)
        Me.GroupControl1.Controls.Add(Me.Label22)
        Me.GroupControl1.Controls.Add(Me.Label23)
        Me.GroupControl1.Controls.Add(Me.txtWebSite)
        Me.GroupControl1.Location = New System.Drawing.Point(334, 61)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(281, 192)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Contact Options"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 20)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Phone:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 48)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 20)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Fax:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(67, 24)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.MaxLength = 24
        Me.txtPhone.Size = New System.Drawing.Size(205, 20)
        Me.txtPhone.TabIndex = 0
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(67, 48)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.MaxLength = 24
        Me.txtFax.Size = New System.Drawing.Size(205, 20)
        Me.txtFax.TabIndex = 1
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(67, 72)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.MaxLength = 58
        Me.txtEmail.Size = New System.Drawing.Size(205, 20)
        Me.txtEmail.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 72)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 20)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Email:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 96)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 20)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Web Site:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWebSite
        '
        Me.txtWebSite.Location = New System.Drawing.Point(67, 96)
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Properties.MaxLength = 58
        Me.txtWebSite.Size = New System.Drawing.Size(205, 20)
        Me.txtWebSite.TabIndex = 3
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(107, 8)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Properties.MaxLength = 80
        Me.txtCompany.Size = New System.Drawing.Size(288, 20)
        Me.txtCompany.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "* Client Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "* Industry Type:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(623, 442)
        Me.XtraTabPage2.Text = "  Follow Up && Contract Details"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.grbContract)
        Me.PanelControl3.Controls.Add(Me.grbFollowUp)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(623, 442)
        Me.PanelControl3.TabIndex = 0
        Me.PanelControl3.Text = "PanelControl1"
        '
        'grbContract
        '
        Me.grbContract.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grbContract.AppearanceCaption.Options.UseFont = True
        Me.grbContract.Controls.Add(Me.grdContract)
        Me.grbContract.Controls.Add(Me.PanelControl7)
        Me.grbContract.Location = New System.Drawing.Point(2, 230)
        Me.grbContract.Name = "grbContract"
        Me.grbContract.Size = New System.Drawing.Size(619, 209)
        Me.grbContract.TabIndex = 1
        Me.grbContract.Text = "Contract Details"
        '
        'grdContract
        '
        Me.grdContract.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContract.EmbeddedNavigator.Name = ""
        Me.grdContract.Location = New System.Drawing.Point(2, 20)
        Me.grdContract.MainView = Me.viewContract
        Me.grdContract.Name = "grdContract"
        Me.grdContract.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lblHL})
        Me.grdContract.Size = New System.Drawing.Size(615, 154)
        Me.grdContract.TabIndex = 1
        Me.grdContract.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewContract})
        '
        'viewContract
        '
        Me.viewContract.GridControl = Me.grdContract
        Me.viewContract.Name = "viewContract"
        Me.viewContract.OptionsBehavior.Editable = False
        Me.viewContract.OptionsMenu.EnableColumnMenu = False
        Me.viewContract.OptionsMenu.EnableFooterMenu = False
        Me.viewContract.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewContract.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewContract.OptionsView.ShowGroupPanel = False
        Me.viewContract.OptionsView.ShowIndicator = False
        '
        'lblHL
        '
        Me.lblHL.Appearance.Options.UseTextOptions = True
        Me.lblHL.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblHL.AutoHeight = False
        Me.lblHL.Name = "lblHL"
        Me.lblHL.ReadOnly = True
        Me.lblHL.SingleClick = True
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.cmdConAdd)
        Me.PanelControl7.Controls.Add(Me.cmdConEdit)
        Me.PanelControl7.Controls.Add(Me.cmdConDelete)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl7.Location = New System.Drawing.Point(2, 174)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(615, 33)
        Me.PanelControl7.TabIndex = 0
        Me.PanelControl7.Text = "PanelControl7"
        '
        'cmdConAdd
        '
        Me.cmdConAdd.ImageIndex = 1
        Me.cmdConAdd.Location = New System.Drawing.Point(423, 5)
        Me.cmdConAdd.Name = "cmdConAdd"
        Me.cmdConAdd.Size = New System.Drawing.Size(62, 25)
        Me.cmdConAdd.TabIndex = 1
        Me.cmdConAdd.Text = "New"
        '
        'cmdConEdit
        '
        Me.cmdConEdit.ImageIndex = 7
        Me.cmdConEdit.Location = New System.Drawing.Point(485, 5)
        Me.cmdConEdit.Name = "cmdConEdit"
        Me.cmdConEdit.Size = New System.Drawing.Size(62, 25)
        Me.cmdConEdit.TabIndex = 2
        Me.cmdConEdit.Text = "Edit"
        '
        'cmdConDelete
        '
        Me.cmdConDelete.ImageIndex = 2
        Me.cmdConDelete.Location = New System.Drawing.Point(547, 5)
        Me.cmdConDelete.Name = "cmdConDelete"
        Me.cmdConDelete.Size = New System.Drawing.Size(62, 25)
        Me.cmdConDelete.TabIndex = 3
        Me.cmdConDelete.Text = "Delete"
        '
        'grbFollowUp
        '
        Me.grbFollowUp.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grbFollowUp.AppearanceCaption.Options.UseFont = True
        Me.grbFollowUp.Controls.Add(Me.grdFollowUp)
        Me.grbFollowUp.Controls.Add(Me.PanelControl6)
        Me.grbFollowUp.Location = New System.Drawing.Point(2, 6)
        Me.grbFollowUp.Name = "grbFollowUp"
        Me.grbFollowUp.Size = New System.Drawing.Size(619, 214)
        Me.grbFollowUp.TabIndex = 0
        Me.grbFollowUp.Text = "Follow Up Details"
        '
        'grdFollowUp
        '
        Me.grdFollowUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFollowUp.EmbeddedNavigator.Name = ""
        Me.grdFollowUp.Location = New System.Drawing.Point(2, 20)
        Me.grdFollowUp.MainView = Me.viewFollowUp
        Me.grdFollowUp.Name = "grdFollowUp"
        Me.grdFollowUp.Size = New System.Drawing.Size(615, 160)
        Me.grdFollowUp.TabIndex = 0
        Me.grdFollowUp.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewFollowUp})
        '
        'viewFollowUp
        '
        Me.viewFollowUp.GridControl = Me.grdFollowUp
        Me.viewFollowUp.Name = "viewFollowUp"
        Me.viewFollowUp.OptionsBehavior.Editable = False
        Me.viewFollowUp.OptionsMenu.EnableColumnMenu = False
        Me.viewFollowUp.OptionsMenu.EnableFooterMenu = False
        Me.viewFollowUp.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewFollowUp.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewFollowUp.OptionsView.ShowGroupPanel = False
        Me.viewFollowUp.OptionsView.ShowIndicator = False
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.cmdFolEdit)
        Me.PanelControl6.Controls.Add(Me.cmdFolDelete)
        Me.PanelControl6.Controls.Add(Me.cmdFolAdd)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl6.Location = New System.Drawing.Point(2, 180)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(615, 32)
        Me.PanelControl6.TabIndex = 0
        Me.PanelControl6.Text = "PanelControl6"
        '
        'cmdFolEdit
        '
        Me.cmdFolEdit.ImageIndex = 7
        Me.cmdFolEdit.Location = New System.Drawing.Point(482, 4)
        Me.cmdFolEdit.Name = "cmdFolEdit"
        Me.cmdFolEdit.Size = New System.Drawing.Size(62, 25)
        Me.cmdFolEdit.TabIndex = 2
        Me.cmdFolEdit.Text = "Edit"
        '
        'cmdFolDelete
        '
        Me.cmdFolDelete.ImageIndex = 2
        Me.cmdFolDelete.Location = New System.Drawing.Point(546, 4)
        Me.cmdFolDelete.Name = "cmdFolDelete"
        Me.cmdFolDelete.Size = New System.Drawing.Size(62, 25)
        Me.cmdFolDelete.TabIndex = 3
        Me.cmdFolDelete.Text = "Delete"
        '
        'cmdFolAdd
        '
        Me.cmdFolAdd.ImageIndex = 1
        Me.cmdFolAdd.Location = New System.Drawing.Point(418, 4)
        Me.cmdFolAdd.Name = "cmdFolAdd"
        Me.cmdFolAdd.Size = New System.Drawing.Size(62, 25)
        Me.cmdFolAdd.TabIndex = 1
        Me.cmdFolAdd.Text = "New"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Signed By"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 201
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Start Date"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 77
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Due Date"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 69
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Renewal Date"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 89
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barFollowup), New DevExpress.XtraBars.LinkPersistInfo(Me.barWorkDone)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'barFollowup
        '
        Me.barFollowup.Caption = "Follow up"
        Me.barFollowup.Id = 2
        Me.barFollowup.Name = "barFollowup"
        '
        'barWorkDone
        '
        Me.barWorkDone.Caption = "Work Done"
        Me.barWorkDone.Id = 3
        Me.barWorkDone.Name = "barWorkDone"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barFollowup, Me.barWorkDone})
        Me.BarManager1.MaxItemId = 4
        '
        'frmClient
        '
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.cmdGenClose)
        Me.Controls.Add(Me.cmdGenSave)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmClient"
        Me.Size = New System.Drawing.Size(642, 536)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.txtIndustryType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grbContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbContact.ResumeLayout(False)
        CType(Me.grdContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.txtCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebSite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.grbContract, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbContract.ResumeLayout(False)
        CType(Me.grdContract, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewContract, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.grbFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbFollowUp.ResumeLayout(False)
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
