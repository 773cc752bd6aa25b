<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIntSchldEntry
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpIntDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents memRemark As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents dtpRemDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpInterviewTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents dtpRemTime As DevExpress.XtraEditors.TimeEdit

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmIntSchldEntry))
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.dtpIntDate = New DevExpress.XtraEditors.DateEdit
        Me.memRemark = New DevExpress.XtraEditors.MemoEdit
        Me.dtpRemDate = New DevExpress.XtraEditors.DateEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpInterviewTime = New DevExpress.XtraEditors.TimeEdit
        Me.dtpRemTime = New DevExpress.XtraEditors.TimeEdit
        CType(Me.cmbStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpIntDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpRemDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInterviewTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpRemTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(244, 146)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(164, 146)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Save"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Interview Date-Time:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(39, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Schedule for:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(55, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Remarks:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbStatus
        '
        Me.cmbStatus.EnterMoveNextControl = True
        Me.cmbStatus.Location = New System.Drawing.Point(122, 16)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.cmbStatus.Properties.Items.AddRange(New Object() {"1st Interview", "2nd Interview", "Final Interview", "3rd Interview"})
        Me.cmbStatus.Properties.ReadOnly = True
        Me.cmbStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStatus.Size = New System.Drawing.Size(197, 20)
        Me.cmbStatus.TabIndex = 0
        '
        'dtpIntDate
        '
        Me.dtpIntDate.EditValue = New Date(2006, 12, 23, 10, 38, 17, 468)
        Me.dtpIntDate.Location = New System.Drawing.Point(122, 40)
        Me.dtpIntDate.Name = "dtpIntDate"
        Me.dtpIntDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpIntDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpIntDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpIntDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpIntDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpIntDate.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpIntDate.Size = New System.Drawing.Size(93, 20)
        Me.dtpIntDate.TabIndex = 1
        '
        'memRemark
        '
        Me.memRemark.Location = New System.Drawing.Point(122, 88)
        Me.memRemark.Name = "memRemark"
        Me.memRemark.Properties.MaxLength = 230
        Me.memRemark.Size = New System.Drawing.Size(197, 48)
        Me.memRemark.TabIndex = 5
        '
        'dtpRemDate
        '
        Me.dtpRemDate.EditValue = New Date(2006, 12, 23, 10, 38, 17, 468)
        Me.dtpRemDate.Location = New System.Drawing.Point(122, 64)
        Me.dtpRemDate.Name = "dtpRemDate"
        Me.dtpRemDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpRemDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpRemDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpRemDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpRemDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpRemDate.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpRemDate.Size = New System.Drawing.Size(93, 20)
        Me.dtpRemDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 27)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Task Reminder:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpInterviewTime
        '
        Me.dtpInterviewTime.EditValue = "12:00:00 AM"
        Me.dtpInterviewTime.Location = New System.Drawing.Point(222, 40)
        Me.dtpInterviewTime.Name = "dtpInterviewTime"
        Me.dtpInterviewTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtpInterviewTime.Properties.DisplayFormat.FormatString = "T"
        Me.dtpInterviewTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpInterviewTime.Properties.EditFormat.FormatString = "T"
        Me.dtpInterviewTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpInterviewTime.Size = New System.Drawing.Size(98, 20)
        Me.dtpInterviewTime.TabIndex = 2
        '
        'dtpRemTime
        '
        Me.dtpRemTime.EditValue = "12:00:00 AM"
        Me.dtpRemTime.Location = New System.Drawing.Point(222, 64)
        Me.dtpRemTime.Name = "dtpRemTime"
        Me.dtpRemTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtpRemTime.Properties.DisplayFormat.FormatString = "T"
        Me.dtpRemTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpRemTime.Properties.EditFormat.FormatString = "T"
        Me.dtpRemTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpRemTime.Size = New System.Drawing.Size(98, 20)
        Me.dtpRemTime.TabIndex = 4
        '
        'frmIntSchldEntry
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(330, 184)
        Me.Controls.Add(Me.dtpInterviewTime)
        Me.Controls.Add(Me.dtpRemDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.memRemark)
        Me.Controls.Add(Me.dtpIntDate)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.dtpRemTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIntSchldEntry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New - Interview Schedule"
        CType(Me.cmbStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpIntDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpRemDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInterviewTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpRemTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
