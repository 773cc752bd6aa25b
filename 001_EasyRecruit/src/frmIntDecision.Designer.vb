Partial Class frmIntDecision
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmIntDecision))
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnlRej = New DevExpress.XtraEditors.PanelControl
        Me.memRejRemark = New DevExpress.XtraEditors.MemoEdit
        Me.pnlSeleted = New DevExpress.XtraEditors.PanelControl
        Me.chkJoined = New DevExpress.XtraEditors.CheckEdit
        Me.cmbPerAnnum = New DevExpress.XtraEditors.ComboBoxEdit
        Me.memSelRemark = New DevExpress.XtraEditors.MemoEdit
        Me.dtpJoindate = New DevExpress.XtraEditors.DateEdit
        Me.txtSalary = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.rgStatus = New DevExpress.XtraEditors.RadioGroup
        CType(Me.pnlRej, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRej.SuspendLayout()
        CType(Me.memRejRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSeleted, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeleted.SuspendLayout()
        CType(Me.chkJoined.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPerAnnum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memSelRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpJoindate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.rgStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(157, 198)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(237, 198)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(7, 3)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(273, 20)
        Me.lblCaption.TabIndex = 3
        Me.lblCaption.Text = "Reason for Rejection:"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Date of Joining:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(22, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Remarks:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "*Salary Offered:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlRej
        '
        Me.pnlRej.Controls.Add(Me.memRejRemark)
        Me.pnlRej.Controls.Add(Me.lblCaption)
        Me.pnlRej.Location = New System.Drawing.Point(8, 84)
        Me.pnlRej.Name = "pnlRej"
        Me.pnlRej.Size = New System.Drawing.Size(304, 108)
        Me.pnlRej.TabIndex = 9
        Me.pnlRej.Text = "PanelControl1"
        '
        'memRejRemark
        '
        Me.memRejRemark.Location = New System.Drawing.Point(7, 28)
        Me.memRejRemark.Name = "memRejRemark"
        Me.memRejRemark.Properties.MaxLength = 230
        Me.memRejRemark.Size = New System.Drawing.Size(289, 76)
        Me.memRejRemark.TabIndex = 4
        '
        'pnlSeleted
        '
        Me.pnlSeleted.Controls.Add(Me.chkJoined)
        Me.pnlSeleted.Controls.Add(Me.cmbPerAnnum)
        Me.pnlSeleted.Controls.Add(Me.memSelRemark)
        Me.pnlSeleted.Controls.Add(Me.dtpJoindate)
        Me.pnlSeleted.Controls.Add(Me.txtSalary)
        Me.pnlSeleted.Controls.Add(Me.Label3)
        Me.pnlSeleted.Controls.Add(Me.Label6)
        Me.pnlSeleted.Controls.Add(Me.Label5)
        Me.pnlSeleted.Location = New System.Drawing.Point(8, 84)
        Me.pnlSeleted.Name = "pnlSeleted"
        Me.pnlSeleted.Size = New System.Drawing.Size(304, 108)
        Me.pnlSeleted.TabIndex = 1
        Me.pnlSeleted.Text = "PanelControl2"
        '
        'chkJoined
        '
        Me.chkJoined.Location = New System.Drawing.Point(192, 4)
        Me.chkJoined.Name = "chkJoined"
        Me.chkJoined.Properties.Caption = "Candidate Placed"
        Me.chkJoined.Size = New System.Drawing.Size(112, 19)
        Me.chkJoined.TabIndex = 8
        Me.chkJoined.Visible = False
        '
        'cmbPerAnnum
        '
        Me.cmbPerAnnum.EditValue = "per month"
        Me.cmbPerAnnum.Location = New System.Drawing.Point(208, 27)
        Me.cmbPerAnnum.Name = "cmbPerAnnum"
        Me.cmbPerAnnum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPerAnnum.Properties.Items.AddRange(New Object() {"per annum", "per month", "per week", "per hour"})
        Me.cmbPerAnnum.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPerAnnum.Size = New System.Drawing.Size(92, 20)
        Me.cmbPerAnnum.TabIndex = 2
        '
        'memSelRemark
        '
        Me.memSelRemark.Location = New System.Drawing.Point(98, 50)
        Me.memSelRemark.Name = "memSelRemark"
        Me.memSelRemark.Properties.MaxLength = 230
        Me.memSelRemark.Size = New System.Drawing.Size(202, 48)
        Me.memSelRemark.TabIndex = 3
        '
        'dtpJoindate
        '
        Me.dtpJoindate.EditValue = New Date(2006, 12, 25, 15, 6, 16, 46)
        Me.dtpJoindate.Location = New System.Drawing.Point(98, 4)
        Me.dtpJoindate.Name = "dtpJoindate"
        Me.dtpJoindate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.dtpJoindate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpJoindate.Size = New System.Drawing.Size(80, 20)
        Me.dtpJoindate.TabIndex = 0
        '
        'txtSalary
        '
        Me.txtSalary.Location = New System.Drawing.Point(98, 27)
        Me.txtSalary.Name = "txtSalary"
        Me.txtSalary.Properties.Mask.EditMask = "\d?\d?\d?\d?\d?\d?\d?\d?"
        Me.txtSalary.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtSalary.Properties.Mask.ShowPlaceHolders = False
        Me.txtSalary.Properties.MaxLength = 10
        Me.txtSalary.Size = New System.Drawing.Size(106, 20)
        Me.txtSalary.TabIndex = 1
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.rgStatus)
        Me.GroupControl1.Location = New System.Drawing.Point(8, 7)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(304, 73)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Interview Status"
        '
        'rgStatus
        '
        Me.rgStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgStatus.Location = New System.Drawing.Point(2, 20)
        Me.rgStatus.Name = "rgStatus"
        Me.rgStatus.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rgStatus.Properties.Appearance.Options.UseBackColor = True
        Me.rgStatus.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Selected"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Rejected"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Not Appeared")})
        Me.rgStatus.Size = New System.Drawing.Size(300, 51)
        Me.rgStatus.TabIndex = 0
        '
        'frmIntDecision
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(322, 232)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.pnlSeleted)
        Me.Controls.Add(Me.pnlRej)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIntDecision"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Interview Decision"
        CType(Me.pnlRej, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRej.ResumeLayout(False)
        CType(Me.memRejRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSeleted, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeleted.ResumeLayout(False)
        CType(Me.chkJoined.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPerAnnum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memSelRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpJoindate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.rgStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbPerAnnum As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents pnlRej As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlSeleted As DevExpress.XtraEditors.PanelControl
    Friend WithEvents rgStatus As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents memRejRemark As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents memSelRemark As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents dtpJoindate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtSalary As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCaption As Label
    Friend WithEvents chkJoined As DevExpress.XtraEditors.CheckEdit
#End Region

End Class
