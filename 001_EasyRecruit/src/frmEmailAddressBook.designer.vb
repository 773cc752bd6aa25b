<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmailAddressBook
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdReset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents hlmail As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents cmdDel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents grdAddressBook As DevExpress.XtraGrid.GridControl
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents cmdEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chkBcc As System.Windows.Forms.CheckBox
    Friend WithEvents chkCc As System.Windows.Forms.CheckBox
    Friend WithEvents chkTo As System.Windows.Forms.CheckBox
    Friend WithEvents chkCandidates As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkOther As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkClient As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents chkAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents viewAddressBook As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEmailAddressBook))
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lblTotal = New System.Windows.Forms.Label
        Me.chkBcc = New System.Windows.Forms.CheckBox
        Me.chkCc = New System.Windows.Forms.CheckBox
        Me.chkTo = New System.Windows.Forms.CheckBox
        Me.grdAddressBook = New DevExpress.XtraGrid.GridControl
        Me.viewAddressBook = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.hlmail = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.chkCandidates = New DevExpress.XtraEditors.CheckEdit
        Me.chkOther = New DevExpress.XtraEditors.CheckEdit
        Me.chkClient = New DevExpress.XtraEditors.CheckEdit
        Me.chkAll = New DevExpress.XtraEditors.CheckEdit
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.cmdAdd = New DevExpress.XtraBars.BarButtonItem
        Me.cmdEdit = New DevExpress.XtraBars.BarButtonItem
        Me.cmdDel = New DevExpress.XtraBars.BarButtonItem
        Me.cmdPrint = New DevExpress.XtraBars.BarButtonItem
        Me.cmdReset = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.Bar4 = New DevExpress.XtraBars.Bar
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.grdAddressBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewAddressBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkCandidates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOther.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.GroupControl1)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(0, 34)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(744, 302)
        Me.PanelControl4.TabIndex = 33
        Me.PanelControl4.Text = "PanelControl4"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.lblTotal)
        Me.GroupControl1.Controls.Add(Me.chkBcc)
        Me.GroupControl1.Controls.Add(Me.chkCc)
        Me.GroupControl1.Controls.Add(Me.chkTo)
        Me.GroupControl1.Controls.Add(Me.grdAddressBook)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(740, 298)
        Me.GroupControl1.TabIndex = 8
        Me.GroupControl1.Text = "Contacts List"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(587, 3)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(90, 17)
        Me.lblTotal.TabIndex = 16
        Me.lblTotal.Text = "Total Contacts:"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkBcc
        '
        Me.chkBcc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBcc.Location = New System.Drawing.Point(58, 26)
        Me.chkBcc.Name = "chkBcc"
        Me.chkBcc.Size = New System.Drawing.Size(13, 13)
        Me.chkBcc.TabIndex = 13
        '
        'chkCc
        '
        Me.chkCc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCc.Location = New System.Drawing.Point(33, 26)
        Me.chkCc.Name = "chkCc"
        Me.chkCc.Size = New System.Drawing.Size(13, 13)
        Me.chkCc.TabIndex = 12
        '
        'chkTo
        '
        Me.chkTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTo.Location = New System.Drawing.Point(8, 26)
        Me.chkTo.Name = "chkTo"
        Me.chkTo.Size = New System.Drawing.Size(12, 12)
        Me.chkTo.TabIndex = 10
        '
        'grdAddressBook
        '
        Me.grdAddressBook.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAddressBook.EmbeddedNavigator.Name = ""
        Me.grdAddressBook.Location = New System.Drawing.Point(2, 20)
        Me.grdAddressBook.MainView = Me.viewAddressBook
        Me.grdAddressBook.Name = "grdAddressBook"
        Me.grdAddressBook.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit2, Me.RepositoryItemCheckEdit3, Me.hlmail})
        Me.grdAddressBook.Size = New System.Drawing.Size(736, 276)
        Me.grdAddressBook.TabIndex = 0
        Me.grdAddressBook.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewAddressBook})
        '
        'viewAddressBook
        '
        Me.viewAddressBook.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewAddressBook.GridControl = Me.grdAddressBook
        Me.viewAddressBook.Name = "viewAddressBook"
        Me.viewAddressBook.OptionsCustomization.AllowColumnMoving = False
        Me.viewAddressBook.OptionsCustomization.AllowColumnResizing = False
        Me.viewAddressBook.OptionsCustomization.AllowFilter = False
        Me.viewAddressBook.OptionsCustomization.AllowSort = False
        Me.viewAddressBook.OptionsMenu.EnableColumnMenu = False
        Me.viewAddressBook.OptionsMenu.EnableFooterMenu = False
        Me.viewAddressBook.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewAddressBook.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewAddressBook.OptionsView.ShowAutoFilterRow = True
        Me.viewAddressBook.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewAddressBook.OptionsView.ShowGroupPanel = False
        Me.viewAddressBook.OptionsView.ShowIndicator = False
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Inactive
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        Me.RepositoryItemCheckEdit2.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Inactive
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        Me.RepositoryItemCheckEdit3.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Inactive
        '
        'hlmail
        '
        Me.hlmail.AutoHeight = False
        Me.hlmail.Name = "hlmail"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmdCancel)
        Me.PanelControl1.Controls.Add(Me.chkCandidates)
        Me.PanelControl1.Controls.Add(Me.chkOther)
        Me.PanelControl1.Controls.Add(Me.chkClient)
        Me.PanelControl1.Controls.Add(Me.chkAll)
        Me.PanelControl1.Controls.Add(Me.cmdOK)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 336)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(744, 32)
        Me.PanelControl1.TabIndex = 0
        Me.PanelControl1.Text = "PanelControl1"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdCancel.Location = New System.Drawing.Point(656, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel"
        '
        'chkCandidates
        '
        Me.chkCandidates.Location = New System.Drawing.Point(8, 8)
        Me.chkCandidates.Name = "chkCandidates"
        Me.chkCandidates.Properties.Caption = "Candidate"
        Me.chkCandidates.Size = New System.Drawing.Size(72, 19)
        Me.chkCandidates.TabIndex = 14
        '
        'chkOther
        '
        Me.chkOther.Location = New System.Drawing.Point(136, 8)
        Me.chkOther.Name = "chkOther"
        Me.chkOther.Properties.Caption = "Other"
        Me.chkOther.Size = New System.Drawing.Size(51, 19)
        Me.chkOther.TabIndex = 16
        '
        'chkClient
        '
        Me.chkClient.Location = New System.Drawing.Point(80, 8)
        Me.chkClient.Name = "chkClient"
        Me.chkClient.Properties.Caption = "Client"
        Me.chkClient.Size = New System.Drawing.Size(72, 19)
        Me.chkClient.TabIndex = 15
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(184, 8)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Properties.Caption = "All"
        Me.chkAll.Size = New System.Drawing.Size(40, 19)
        Me.chkAll.TabIndex = 17
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdOK.Location = New System.Drawing.Point(575, 3)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "&OK"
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdAdd, Me.cmdEdit, Me.cmdDel, Me.cmdPrint, Me.cmdReset})
        Me.BarManager1.MaxItemId = 5
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 2"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() { _
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdAdd, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), _
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdEdit, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), _
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdDel, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), _
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), _
            New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.cmdReset, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Custom 2"
        '
        'cmdAdd
        '
        Me.cmdAdd.Caption = "&Add"
        Me.cmdAdd.Glyph = CType(resources.GetObject("cmdAdd.Glyph"), System.Drawing.Image)
        Me.cmdAdd.Id = 0
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Tag = "Add"
        '
        'cmdEdit
        '
        Me.cmdEdit.Caption = "&Edit"
        Me.cmdEdit.Glyph = CType(resources.GetObject("cmdEdit.Glyph"), System.Drawing.Image)
        Me.cmdEdit.Id = 1
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Tag = "Edit"
        '
        'cmdDel
        '
        Me.cmdDel.Caption = "&Delete"
        Me.cmdDel.Glyph = CType(resources.GetObject("cmdDel.Glyph"), System.Drawing.Image)
        Me.cmdDel.Id = 2
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Tag = "Delete"
        '
        'cmdPrint
        '
        Me.cmdPrint.Caption = "&Print"
        Me.cmdPrint.Glyph = CType(resources.GetObject("cmdPrint.Glyph"), System.Drawing.Image)
        Me.cmdPrint.Id = 3
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Tag = "Print"
        '
        'cmdReset
        '
        Me.cmdReset.Caption = "&Refresh "
        Me.cmdReset.Glyph = CType(resources.GetObject("cmdReset.Glyph"), System.Drawing.Image)
        Me.cmdReset.Id = 4
        Me.cmdReset.Name = "cmdReset"
        '
        'Bar4
        '
        Me.Bar4.BarName = "Custom 1"
        Me.Bar4.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar4.OptionsBar.AllowQuickCustomization = False
        Me.Bar4.OptionsBar.DisableClose = True
        Me.Bar4.OptionsBar.DisableCustomization = True
        Me.Bar4.OptionsBar.MultiLine = True
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.Text = "Custom 1"
        '
        'frmEmailAddressBook
        '
        Me.Controls.Add(Me.PanelControl4)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmEmailAddressBook"
        Me.Size = New System.Drawing.Size(744, 368)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.grdAddressBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewAddressBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.chkCandidates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOther.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
