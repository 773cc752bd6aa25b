Partial Class FrmReminder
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmReminder))
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.SchedulerControl1 = New DevExpress.XtraScheduler.SchedulerControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.DockManager2 = New DevExpress.XtraBars.Docking.DockManager()
        Me.hideContainerRight = New DevExpress.XtraBars.Docking.AutoHideContainer()
        Me.DockPanel3 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel3_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.DateNavigator1 = New DevExpress.XtraScheduler.DateNavigator()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bar_Newapp = New DevExpress.XtraBars.BarButtonItem()
        Me.bar_NewAllday = New DevExpress.XtraBars.BarButtonItem()
        Me.bar_NewRecuApp = New DevExpress.XtraBars.BarButtonItem()
        Me.bar_NewReEvent = New DevExpress.XtraBars.BarButtonItem()
        Me.bar_Gotoday = New DevExpress.XtraBars.BarButtonItem()
        Me.bar_Godate = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.bar_DayView = New DevExpress.XtraBars.BarCheckItem()
        Me.bar_Workweek = New DevExpress.XtraBars.BarCheckItem()
        Me.bar_WeekView = New DevExpress.XtraBars.BarButtonItem()
        Me.bar_MonthView = New DevExpress.XtraBars.BarCheckItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.ResourcesCheckedListBoxControl1 = New DevExpress.XtraScheduler.UI.ResourcesCheckedListBoxControl()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hideContainerRight.SuspendLayout()
        Me.DockPanel3.SuspendLayout()
        Me.DockPanel3_Container.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResourcesCheckedListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SchedulerStorage1
        '
        Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("STATUS", ""))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), "Phone Call", "&Phone Call"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer)), "Meeting"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(255, Byte), Integer)), "Interview", "&Interview"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), "Notes", "&Notes"))
        '
        'SchedulerControl1
        '
        Me.SchedulerControl1.Controls.Add(Me.SchedulerControl1.ResourceNavigator)
        Me.SchedulerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchedulerControl1.Location = New System.Drawing.Point(0, 24)
        Me.SchedulerControl1.MenuManager = Me.BarManager1
        Me.SchedulerControl1.Name = "SchedulerControl1"
        Me.SchedulerControl1.OptionsBehavior.RemindersFormDefaultAction = DevExpress.XtraScheduler.RemindersFormDefaultAction.Custom
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsView.ToolTipVisibility = DevExpress.XtraScheduler.ToolTipVisibility.Always
        Me.SchedulerControl1.ResourceNavigator.Name = ""
        Me.SchedulerControl1.Size = New System.Drawing.Size(874, 520)
        Me.SchedulerControl1.Start = New Date(2005, 9, 11, 0, 0, 0, 0)
        Me.SchedulerControl1.Storage = Me.SchedulerStorage1
        Me.SchedulerControl1.TabIndex = 3
        Me.SchedulerControl1.Text = "SchedulerControl1"
        Me.SchedulerControl1.ToolTipController = Me.ToolTipController1
        Me.SchedulerControl1.Views.DayView.TimeRulers.AddRange(New DevExpress.XtraScheduler.TimeRuler() {TimeRuler1})
        Me.SchedulerControl1.Views.DayView.VisibleTime.Duration = System.TimeSpan.Parse("1.00:00:00")
        Me.SchedulerControl1.Views.DayView.WorkTime.Duration = System.TimeSpan.Parse("09:00:00")
        Me.SchedulerControl1.Views.MonthView.WeekCount = 6
        Me.SchedulerControl1.Views.WorkWeekView.TimeRulers.AddRange(New DevExpress.XtraScheduler.TimeRuler() {TimeRuler2})
        Me.SchedulerControl1.Views.WorkWeekView.VisibleTime.Duration = System.TimeSpan.Parse("1.00:00:00")
        Me.SchedulerControl1.Views.WorkWeekView.WorkTime.Duration = System.TimeSpan.Parse("09:00:00")
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockManager = Me.DockManager2
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageCollection1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bar_Newapp, Me.bar_NewAllday, Me.bar_NewRecuApp, Me.bar_NewReEvent, Me.bar_Gotoday, Me.bar_Godate, Me.BarSubItem1, Me.BarButtonItem7, Me.bar_DayView, Me.bar_Workweek, Me.bar_WeekView, Me.bar_MonthView})
        Me.BarManager1.MaxItemId = 13
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 1"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.Text = "Custom 1"
        Me.Bar1.Visible = False
        '
        'DockManager2
        '
        Me.DockManager2.AutoHideContainers.AddRange(New DevExpress.XtraBars.Docking.AutoHideContainer() {Me.hideContainerRight})
        Me.DockManager2.DockingOptions.ShowCloseButton = False
        Me.DockManager2.DockingOptions.ShowMaximizeButton = False
        Me.DockManager2.Form = Me
        Me.DockManager2.Images = Me.ImageCollection1
        Me.DockManager2.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'hideContainerRight
        '
        Me.hideContainerRight.Controls.Add(Me.DockPanel3)
        Me.hideContainerRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.hideContainerRight.Location = New System.Drawing.Point(874, 24)
        Me.hideContainerRight.Name = "hideContainerRight"
        Me.hideContainerRight.Size = New System.Drawing.Size(22, 520)
        '
        'DockPanel3
        '
        Me.DockPanel3.Controls.Add(Me.DockPanel3_Container)
        Me.DockPanel3.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.DockPanel3.ID = New System.Guid("05952986-ffb3-4140-b449-9890fce08747")
        Me.DockPanel3.ImageIndex = 0
        Me.DockPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel3.Name = "DockPanel3"
        Me.DockPanel3.Options.ShowCloseButton = False
        Me.DockPanel3.Options.ShowMaximizeButton = False
        Me.DockPanel3.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.DockPanel3.SavedIndex = 0
        Me.DockPanel3.Size = New System.Drawing.Size(200, 520)
        Me.DockPanel3.Text = "Task List"
        Me.DockPanel3.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        '
        'DockPanel3_Container
        '
        Me.DockPanel3_Container.Controls.Add(Me.ResourcesCheckedListBoxControl1)
        Me.DockPanel3_Container.Controls.Add(Me.GroupControl2)
        Me.DockPanel3_Container.Location = New System.Drawing.Point(3, 25)
        Me.DockPanel3_Container.Name = "DockPanel3_Container"
        Me.DockPanel3_Container.Size = New System.Drawing.Size(194, 492)
        Me.DockPanel3_Container.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Options.UseTextOptions = True
        Me.GroupControl2.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GroupControl2.Controls.Add(Me.DateNavigator1)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl2.Location = New System.Drawing.Point(0, 300)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(194, 192)
        Me.GroupControl2.TabIndex = 46
        Me.GroupControl2.Text = "Calendar"
        '
        'DateNavigator1
        '
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateNavigator1.Location = New System.Drawing.Point(2, 20)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.SchedulerControl = Me.SchedulerControl1
        Me.DateNavigator1.ShowWeekNumbers = False
        Me.DateNavigator1.Size = New System.Drawing.Size(190, 170)
        Me.DateNavigator1.TabIndex = 0
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bar_Newapp
        '
        Me.bar_Newapp.Caption = "New Appointment"
        Me.bar_Newapp.Id = 1
        Me.bar_Newapp.Name = "bar_Newapp"
        '
        'bar_NewAllday
        '
        Me.bar_NewAllday.Caption = "New All Day Event"
        Me.bar_NewAllday.Id = 2
        Me.bar_NewAllday.Name = "bar_NewAllday"
        '
        'bar_NewRecuApp
        '
        Me.bar_NewRecuApp.Caption = "New Recurring Appointment"
        Me.bar_NewRecuApp.Id = 3
        Me.bar_NewRecuApp.Name = "bar_NewRecuApp"
        '
        'bar_NewReEvent
        '
        Me.bar_NewReEvent.Caption = "New Recurring Event"
        Me.bar_NewReEvent.Id = 4
        Me.bar_NewReEvent.Name = "bar_NewReEvent"
        '
        'bar_Gotoday
        '
        Me.bar_Gotoday.Caption = "Go To Today"
        Me.bar_Gotoday.Id = 5
        Me.bar_Gotoday.Name = "bar_Gotoday"
        '
        'bar_Godate
        '
        Me.bar_Godate.Caption = "Go To Date"
        Me.bar_Godate.Id = 6
        Me.bar_Godate.Name = "bar_Godate"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Change View To"
        Me.BarSubItem1.Id = 7
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bar_DayView), New DevExpress.XtraBars.LinkPersistInfo(Me.bar_Workweek), New DevExpress.XtraBars.LinkPersistInfo(Me.bar_WeekView), New DevExpress.XtraBars.LinkPersistInfo(Me.bar_MonthView)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'bar_DayView
        '
        Me.bar_DayView.Caption = "Day View"
        Me.bar_DayView.Id = 9
        Me.bar_DayView.Name = "bar_DayView"
        '
        'bar_Workweek
        '
        Me.bar_Workweek.Caption = "Work Week View"
        Me.bar_Workweek.Id = 10
        Me.bar_Workweek.Name = "bar_Workweek"
        '
        'bar_WeekView
        '
        Me.bar_WeekView.Caption = "Week View"
        Me.bar_WeekView.Id = 11
        Me.bar_WeekView.Name = "bar_WeekView"
        '
        'bar_MonthView
        '
        Me.bar_MonthView.Caption = "Month View"
        Me.bar_MonthView.Id = 12
        Me.bar_MonthView.Name = "bar_MonthView"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "BarButtonItem7"
        Me.BarButtonItem7.Id = 8
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.ToolTipController1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.ToolTipController1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolTipController1.Appearance.Options.UseBackColor = True
        Me.ToolTipController1.Appearance.Options.UseBorderColor = True
        Me.ToolTipController1.Appearance.Options.UseFont = True
        Me.ToolTipController1.Appearance.Options.UseForeColor = True
        Me.ToolTipController1.AppearanceTitle.Options.UseFont = True
        Me.ToolTipController1.Rounded = True
        Me.ToolTipController1.ShowBeak = True
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.bar_Newapp, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.bar_NewAllday)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'ResourcesCheckedListBoxControl1
        '
        Me.ResourcesCheckedListBoxControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResourcesCheckedListBoxControl1.Location = New System.Drawing.Point(0, 0)
        Me.ResourcesCheckedListBoxControl1.Name = "ResourcesCheckedListBoxControl1"
        Me.ResourcesCheckedListBoxControl1.SchedulerControl = Me.SchedulerControl1
        Me.ResourcesCheckedListBoxControl1.Size = New System.Drawing.Size(194, 300)
        Me.ResourcesCheckedListBoxControl1.TabIndex = 47
        '
        'FrmReminder
        '
        Me.Controls.Add(Me.SchedulerControl1)
        Me.Controls.Add(Me.hideContainerRight)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FrmReminder"
        Me.Size = New System.Drawing.Size(896, 544)
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hideContainerRight.ResumeLayout(False)
        Me.DockPanel3.ResumeLayout(False)
        Me.DockPanel3_Container.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResourcesCheckedListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DateNavigator1 As DevExpress.XtraScheduler.DateNavigator
    Public WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Public WithEvents SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents bar_Newapp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bar_NewAllday As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bar_NewRecuApp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bar_NewReEvent As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bar_Gotoday As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bar_Godate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bar_DayView As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bar_Workweek As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bar_WeekView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bar_MonthView As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents DockManager2 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents DockPanel3 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel3_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents hideContainerRight As DevExpress.XtraBars.Docking.AutoHideContainer
    Friend WithEvents ResourcesCheckedListBoxControl1 As DevExpress.XtraScheduler.UI.ResourcesCheckedListBoxControl
End Class
