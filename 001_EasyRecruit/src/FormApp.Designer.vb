Imports DevExpress.Utils

Partial Class FormApp
    Inherits DevExpress.XtraEditors.XtraForm

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CmbReminder As DevExpress.XtraScheduler.UI.AppointmentLabelEdit
    Friend WithEvents txtLocation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkReminder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents cmbReminder1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnReccurrence As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txSubject As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edLabel As DevExpress.XtraScheduler.UI.AppointmentLabelEdit
    Friend WithEvents edStatus As DevExpress.XtraScheduler.UI.AppointmentStatusEdit
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents ReminderTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents dtStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents timeStart As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeEnd As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents checkAllDay As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BarCheckItem2 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem3 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem4 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem5 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem6 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem7 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItem8 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem9 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItem10 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem11 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarCheckItem12 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ButtSubtype As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItem13 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents memDesc As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BarCheckItem14 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem15 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem16 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItem17 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents barCheckItem18 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents desc As DevExpress.XtraEditors.LabelControl
    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormApp))
        Me.checkAllDay = New DevExpress.XtraEditors.CheckEdit()
        Me.timeEnd = New DevExpress.XtraEditors.TimeEdit()
        Me.timeStart = New DevExpress.XtraEditors.TimeEdit()
        Me.dtEnd = New DevExpress.XtraEditors.DateEdit()
        Me.dtStart = New DevExpress.XtraEditors.DateEdit()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.edStatus = New DevExpress.XtraScheduler.UI.AppointmentStatusEdit()
        Me.edLabel = New DevExpress.XtraScheduler.UI.AppointmentLabelEdit()
        Me.txSubject = New DevExpress.XtraEditors.TextEdit()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.btnReccurrence = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.chkReminder = New DevExpress.XtraEditors.CheckEdit()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.txtLocation = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.memDesc = New DevExpress.XtraEditors.MemoEdit()
        Me.CmbReminder = New DevExpress.XtraScheduler.UI.AppointmentLabelEdit()
        Me.cmbReminder1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ReminderTime = New DevExpress.XtraEditors.TimeEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem2 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem3 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem4 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem5 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem6 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem7 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem8 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem9 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem10 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem11 = New DevExpress.XtraBars.BarCheckItem()
        Me.barCheckItem18 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem12 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarCheckItem13 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem14 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem15 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem16 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem17 = New DevExpress.XtraBars.BarCheckItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtSubtype = New DevExpress.XtraEditors.ButtonEdit()
        Me.desc = New DevExpress.XtraEditors.LabelControl()
        CType(Me.checkAllDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txSubject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReminder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbReminder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReminder1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReminderTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtSubtype.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'checkAllDay
        '
        Me.checkAllDay.Location = New System.Drawing.Point(308, 70)
        Me.checkAllDay.Name = "checkAllDay"
        Me.checkAllDay.Properties.Caption = "All day event"
        Me.checkAllDay.Size = New System.Drawing.Size(89, 19)
        Me.checkAllDay.TabIndex = 7
        '
        'timeEnd
        '
        Me.timeEnd.EditValue = "12:00:59 PM"
        Me.timeEnd.Location = New System.Drawing.Point(202, 94)
        Me.timeEnd.Name = "timeEnd"
        Me.timeEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeEnd.Properties.DisplayFormat.FormatString = "T"
        Me.timeEnd.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.timeEnd.Properties.EditFormat.FormatString = "T"
        Me.timeEnd.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.timeEnd.Size = New System.Drawing.Size(88, 20)
        Me.timeEnd.TabIndex = 6
        '
        'timeStart
        '
        Me.timeStart.EditValue = "12:00:00 PM"
        Me.timeStart.Location = New System.Drawing.Point(202, 70)
        Me.timeStart.Name = "timeStart"
        Me.timeStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeStart.Properties.DisplayFormat.FormatString = "T"
        Me.timeStart.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.timeStart.Properties.EditFormat.FormatString = "T"
        Me.timeStart.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.timeStart.Size = New System.Drawing.Size(88, 20)
        Me.timeStart.TabIndex = 4
        '
        'dtEnd
        '
        Me.dtEnd.EditValue = New Date(2005, 11, 25, 0, 0, 0, 0)
        Me.dtEnd.Location = New System.Drawing.Point(90, 94)
        Me.dtEnd.Name = "dtEnd"
        CType(Me.dtEnd.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.dtEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtEnd.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtEnd.Properties.DisplayFormat.FormatType = FormatType.DateTime
        Me.dtEnd.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtEnd.Properties.EditFormat.FormatType = FormatType.DateTime
        CType(Me.dtEnd.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "dd/MM/yyyy"
        Me.dtEnd.Size = New System.Drawing.Size(104, 20)
        Me.dtEnd.TabIndex = 5
        '
        'dtStart
        '
        Me.dtStart.EditValue = New Date(2005, 11, 25, 0, 0, 0, 0)
        Me.dtStart.Location = New System.Drawing.Point(90, 70)
        Me.dtStart.Name = "dtStart"
        CType(Me.dtStart.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.dtStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtStart.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtStart.Properties.DisplayFormat.FormatType = FormatType.DateTime
        Me.dtStart.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtStart.Properties.EditFormat.FormatType = FormatType.DateTime
        CType(Me.dtStart.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "dd/MM/yyyy"
        Me.dtStart.Size = New System.Drawing.Size(104, 20)
        Me.dtStart.TabIndex = 3
        '
        'lblEnd
        '
        Me.lblEnd.Location = New System.Drawing.Point(10, 94)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(48, 20)
        Me.lblEnd.TabIndex = 34
        Me.lblEnd.Text = "End:"
        Me.lblEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStart
        '
        Me.lblStart.Location = New System.Drawing.Point(10, 70)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(56, 20)
        Me.lblStart.TabIndex = 33
        Me.lblStart.Text = "Start:"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLabel
        '
        Me.lblLabel.AutoSize = True
        Me.lblLabel.Location = New System.Drawing.Point(10, 6)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(73, 16)
        Me.lblLabel.TabIndex = 31
        Me.lblLabel.Text = "Type of task :"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(10, 162)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(80, 20)
        Me.lblStatus.TabIndex = 28
        Me.lblStatus.Text = "Show Time as:"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.Visible = False
        '
        'edStatus
        '
        Me.edStatus.Location = New System.Drawing.Point(90, 158)
        Me.edStatus.Name = "edStatus"
        Me.edStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edStatus.Size = New System.Drawing.Size(200, 20)
        Me.edStatus.TabIndex = 10
        Me.edStatus.Visible = False
        '
        'edLabel
        '
        Me.edLabel.Location = New System.Drawing.Point(90, 4)
        Me.edLabel.Name = "edLabel"
        Me.edLabel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edLabel.Size = New System.Drawing.Size(158, 20)
        Me.edLabel.TabIndex = 2
        '
        'txSubject
        '
        Me.txSubject.EditValue = ""
        Me.txSubject.Location = New System.Drawing.Point(90, 32)
        Me.txSubject.Name = "txSubject"
        Me.txSubject.Properties.MaxLength = 200
        Me.txSubject.Properties.ReadOnly = True
        Me.txSubject.Size = New System.Drawing.Size(432, 20)
        Me.txSubject.TabIndex = 0
        '
        'lblSubject
        '
        Me.lblSubject.Location = New System.Drawing.Point(10, 32)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(62, 20)
        Me.lblSubject.TabIndex = 21
        Me.lblSubject.Text = "Subject:"
        Me.lblSubject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnReccurrence
        '
        Me.btnReccurrence.Location = New System.Drawing.Point(416, 332)
        Me.btnReccurrence.Name = "btnReccurrence"
        Me.btnReccurrence.Size = New System.Drawing.Size(80, 27)
        Me.btnReccurrence.TabIndex = 14
        Me.btnReccurrence.Text = "Recurrence"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(336, 332)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 27)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(256, 332)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 27)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "Save"
        '
        'chkReminder
        '
        Me.chkReminder.Location = New System.Drawing.Point(308, 94)
        Me.chkReminder.Name = "chkReminder"
        Me.chkReminder.Properties.Caption = "Reminder:"
        Me.chkReminder.Size = New System.Drawing.Size(69, 19)
        Me.chkReminder.TabIndex = 8
        '
        'txtLocation
        '
        Me.txtLocation.EditValue = ""
        Me.txtLocation.Location = New System.Drawing.Point(90, 170)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Properties.MaxLength = 120
        Me.txtLocation.Size = New System.Drawing.Size(200, 20)
        Me.txtLocation.TabIndex = 1
        Me.txtLocation.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 164)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Location :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'memDesc
        '
        Me.memDesc.Location = New System.Drawing.Point(10, 148)
        Me.memDesc.Name = "memDesc"
        Me.memDesc.Size = New System.Drawing.Size(514, 166)
        Me.memDesc.TabIndex = 11
        '
        'CmbReminder
        '
        Me.CmbReminder.Location = New System.Drawing.Point(332, 158)
        Me.CmbReminder.Name = "CmbReminder"
        Me.CmbReminder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbReminder.Size = New System.Drawing.Size(144, 20)
        Me.CmbReminder.TabIndex = 25
        Me.CmbReminder.Visible = False
        '
        'cmbReminder1
        '
        Me.cmbReminder1.Location = New System.Drawing.Point(382, 94)
        Me.cmbReminder1.Name = "cmbReminder1"
        Me.cmbReminder1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbReminder1.Properties.Items.AddRange(New Object() {"0 minutes", "5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes", "30 minutes", "1 hour", "2 hours", "3 hours", "4 hours", "5 hours", "6 hours", "7 hours", "8 hours", "9 hours", "10 hours", "11 hours"})
        Me.cmbReminder1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbReminder1.Size = New System.Drawing.Size(144, 20)
        Me.cmbReminder1.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(4, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(516, 3)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(518, 3)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(8, 322)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(518, 3)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox1"
        '
        'ReminderTime
        '
        Me.ReminderTime.EditValue = "12:00:00 AM"
        Me.ReminderTime.Location = New System.Drawing.Point(294, 162)
        Me.ReminderTime.Name = "ReminderTime"
        Me.ReminderTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ReminderTime.Properties.DisplayFormat.FormatString = "d"
        Me.ReminderTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.ReminderTime.Properties.EditFormat.FormatString = "d"
        Me.ReminderTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.ReminderTime.Size = New System.Drawing.Size(42, 20)
        Me.ReminderTime.TabIndex = 6
        Me.ReminderTime.Visible = False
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
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarCheckItem1, Me.BarCheckItem2, Me.BarCheckItem3, Me.BarCheckItem4, Me.BarCheckItem5, Me.BarCheckItem6, Me.BarCheckItem7, Me.BarCheckItem8, Me.BarCheckItem9, Me.BarCheckItem10, Me.BarCheckItem11, Me.barCheckItem18, Me.BarCheckItem12, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarCheckItem13, Me.BarCheckItem14, Me.BarCheckItem15, Me.BarCheckItem16, Me.BarCheckItem17})
        Me.BarManager1.MaxItemId = 23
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
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "Candidate Followup"
        Me.BarCheckItem1.Id = 0
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BarCheckItem2
        '
        Me.BarCheckItem2.Caption = "Client Followup"
        Me.BarCheckItem2.Id = 1
        Me.BarCheckItem2.Name = "BarCheckItem2"
        '
        'BarCheckItem3
        '
        Me.BarCheckItem3.Caption = "Jobs Followup"
        Me.BarCheckItem3.Id = 2
        Me.BarCheckItem3.Name = "BarCheckItem3"
        '
        'BarCheckItem4
        '
        Me.BarCheckItem4.Caption = "Interview Followup"
        Me.BarCheckItem4.Id = 3
        Me.BarCheckItem4.Name = "BarCheckItem4"
        '
        'BarCheckItem5
        '
        Me.BarCheckItem5.Caption = "Invoice Followup"
        Me.BarCheckItem5.Id = 5
        Me.BarCheckItem5.Name = "BarCheckItem5"
        '
        'BarCheckItem6
        '
        Me.BarCheckItem6.Caption = "Candidate Meeting"
        Me.BarCheckItem6.Id = 6
        Me.BarCheckItem6.Name = "BarCheckItem6"
        '
        'BarCheckItem7
        '
        Me.BarCheckItem7.Caption = "Client Meeting"
        Me.BarCheckItem7.Id = 7
        Me.BarCheckItem7.Name = "BarCheckItem7"
        '
        'BarCheckItem8
        '
        Me.BarCheckItem8.Caption = "Followup Meeting"
        Me.BarCheckItem8.Id = 8
        Me.BarCheckItem8.Name = "BarCheckItem8"
        '
        'BarCheckItem9
        '
        Me.BarCheckItem9.Caption = "First Interview"
        Me.BarCheckItem9.Id = 9
        Me.BarCheckItem9.Name = "BarCheckItem9"
        '
        'BarCheckItem10
        '
        Me.BarCheckItem10.Caption = "Second Interview"
        Me.BarCheckItem10.Id = 10
        Me.BarCheckItem10.Name = "BarCheckItem10"
        '
        'BarCheckItem11
        '
        Me.BarCheckItem11.Caption = "Third Interview"
        Me.BarCheckItem11.Id = 11
        Me.BarCheckItem11.Name = "BarCheckItem11"
        '
        'barCheckItem18
        '
        Me.barCheckItem18.Caption = "Final Interview"
        Me.barCheckItem18.Id = 22
        Me.barCheckItem18.Name = "barCheckItem18"
        '
        'BarCheckItem12
        '
        Me.BarCheckItem12.Caption = "Phone Interview"
        Me.BarCheckItem12.Id = 12
        Me.BarCheckItem12.Name = "BarCheckItem12"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Cadidate Discussion Notes"
        Me.BarButtonItem1.Id = 13
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Client Discussion Notes"
        Me.BarButtonItem2.Id = 14
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Requirement Discussion Notes"
        Me.BarButtonItem3.Id = 15
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Personal Notes"
        Me.BarButtonItem4.Id = 16
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarCheckItem13
        '
        Me.BarCheckItem13.Caption = "Candidate Discussion Notes"
        Me.BarCheckItem13.Id = 17
        Me.BarCheckItem13.Name = "BarCheckItem13"
        '
        'BarCheckItem14
        '
        Me.BarCheckItem14.Caption = "Client Discussion Notes"
        Me.BarCheckItem14.Id = 18
        Me.BarCheckItem14.Name = "BarCheckItem14"
        '
        'BarCheckItem15
        '
        Me.BarCheckItem15.Caption = "Vacancy Discussion Notes"
        Me.BarCheckItem15.Id = 19
        Me.BarCheckItem15.Name = "BarCheckItem15"
        '
        'BarCheckItem16
        '
        Me.BarCheckItem16.Caption = "Personal Notes"
        Me.BarCheckItem16.Id = 20
        Me.BarCheckItem16.Name = "BarCheckItem16"
        '
        'BarCheckItem17
        '
        Me.BarCheckItem17.Caption = "Contract Followup"
        Me.BarCheckItem17.Id = 21
        Me.BarCheckItem17.Name = "BarCheckItem17"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.barCheckItem18), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem16), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem17)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(258, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Sub-type :"
        '
        'ButtSubtype
        '
        Me.ButtSubtype.EditValue = ""
        Me.ButtSubtype.Location = New System.Drawing.Point(328, 4)
        Me.ButtSubtype.Name = "ButtSubtype"
        Me.ButtSubtype.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.ButtSubtype.Properties.ReadOnly = True
        Me.ButtSubtype.Size = New System.Drawing.Size(166, 20)
        Me.ButtSubtype.TabIndex = 37
        '
        'desc
        '
        Me.desc.Location = New System.Drawing.Point(12, 126)
        Me.desc.Name = "desc"
        Me.desc.Size = New System.Drawing.Size(68, 20)
        Me.desc.TabIndex = 38
        Me.desc.Text = "Description :"
        '
        'FormApp
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(534, 371)
        Me.Controls.Add(Me.desc)
        Me.Controls.Add(Me.lblLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtSubtype)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtEnd)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.edStatus)
        Me.Controls.Add(Me.cmbReminder1)
        Me.Controls.Add(Me.memDesc)
        Me.Controls.Add(Me.checkAllDay)
        Me.Controls.Add(Me.timeEnd)
        Me.Controls.Add(Me.timeStart)
        Me.Controls.Add(Me.lblEnd)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.edLabel)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.btnReccurrence)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkReminder)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbReminder)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ReminderTime)
        Me.Controls.Add(Me.txSubject)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Untitle"
        CType(Me.checkAllDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txSubject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReminder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbReminder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReminder1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReminderTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtSubtype.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
