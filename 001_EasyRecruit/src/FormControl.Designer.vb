Partial Class FormControl
    Inherits DevExpress.XtraEditors.XtraUserControl

    'FormControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents statusUserName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents miCloseAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents statusDate As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents miCloseTab As DevExpress.XtraBars.BarButtonItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormControl))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.statusUserName = New DevExpress.XtraBars.BarStaticItem()
        Me.statusDate = New DevExpress.XtraBars.BarStaticItem()
        Me.miCloseTab = New DevExpress.XtraBars.BarButtonItem()
        Me.miCloseAll = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        Me.XtraTabControl1.AppearancePage.Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.XtraTabControl1.AppearancePage.Header.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.XtraTabControl1.AppearancePage.Header.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.XtraTabControl1.AppearancePage.Header.Options.UseBackColor = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderButtons = CType((((((((DevExpress.XtraTab.TabButtons.Prev Or DevExpress.XtraTab.TabButtons.Next) _
                    Or DevExpress.XtraTab.TabButtons.Close) _
                    Or DevExpress.XtraTab.TabButtons.Left) _
                    Or DevExpress.XtraTab.TabButtons.Up) _
                    Or DevExpress.XtraTab.TabButtons.Right) _
                    Or DevExpress.XtraTab.TabButtons.Down) _
                    Or DevExpress.XtraTab.TabButtons.DropDown), DevExpress.XtraTab.TabButtons)
        Me.XtraTabControl1.HeaderButtonsShowMode = DevExpress.XtraTab.TabButtonShowMode.Never
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(472, 296)
        Me.XtraTabControl1.TabIndex = 28
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Image = CType(resources.GetObject("XtraTabPage1.Image"), System.Drawing.Image)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(463, 264)
        Me.XtraTabPage1.Text = "Task Reminder"
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.statusUserName, Me.statusDate, Me.miCloseTab, Me.miCloseAll})
        Me.BarManager1.MaxItemId = 8
        '
        'barDockControlTop
        '
        '
        'barDockControlBottom
        '
        '
        'barDockControlLeft
        '
        '
        'barDockControlRight
        '
        '
        'statusUserName
        '
        Me.statusUserName.Caption = "[User Name]"
        Me.statusUserName.Id = 1
        Me.statusUserName.Name = "statusUserName"
        Me.statusUserName.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'statusDate
        '
        Me.statusDate.Caption = "[Date]"
        Me.statusDate.Id = 4
        Me.statusDate.Name = "statusDate"
        Me.statusDate.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'miCloseTab
        '
        Me.miCloseTab.Caption = "Close Tab"
        Me.miCloseTab.Glyph = CType(resources.GetObject("miCloseTab.Glyph"), System.Drawing.Image)
        Me.miCloseTab.Id = 6
        Me.miCloseTab.Name = "miCloseTab"
        '
        'miCloseAll
        '
        Me.miCloseAll.Caption = "Close All Tabs"
        Me.miCloseAll.Glyph = CType(resources.GetObject("miCloseAll.Glyph"), System.Drawing.Image)
        Me.miCloseAll.Id = 7
        Me.miCloseAll.Name = "miCloseAll"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miCloseTab), New DevExpress.XtraBars.LinkPersistInfo(Me.miCloseAll, True)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'FormControl
        '
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FormControl"
        Me.Size = New System.Drawing.Size(472, 296)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
End Class
