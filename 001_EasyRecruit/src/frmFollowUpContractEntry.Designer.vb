<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowUpContractEntry
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents panFollowUp As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtFolRemark As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents dtpFolDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdFolClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdFolSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panContract As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtConRemark As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdConClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdConSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtSignedBy As DevExpress.XtraEditors.TextEdit
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFollowUpContractEntry))
        Me.panFollowUp = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.cmdFolClose = New DevExpress.XtraEditors.SimpleButton
        Me.cmdFolSave = New DevExpress.XtraEditors.SimpleButton
        Me.dtpFolDate = New DevExpress.XtraEditors.DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFolRemark = New DevExpress.XtraEditors.MemoEdit
        Me.panContract = New DevExpress.XtraEditors.PanelControl
        Me.txtSignedBy = New DevExpress.XtraEditors.TextEdit
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.cmdConClose = New DevExpress.XtraEditors.SimpleButton
        Me.cmdConSave = New DevExpress.XtraEditors.SimpleButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtpStartDate = New DevExpress.XtraEditors.DateEdit
        Me.txtConRemark = New DevExpress.XtraEditors.MemoEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpEndDate = New DevExpress.XtraEditors.DateEdit
        CType(Me.panFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFollowUp.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.dtpFolDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFolRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panContract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panContract.SuspendLayout()
        CType(Me.txtSignedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.dtpStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panFollowUp
        '
        Me.panFollowUp.Controls.Add(Me.PanelControl4)
        Me.panFollowUp.Controls.Add(Me.dtpFolDate)
        Me.panFollowUp.Controls.Add(Me.Label5)
        Me.panFollowUp.Controls.Add(Me.Label4)
        Me.panFollowUp.Controls.Add(Me.txtFolRemark)
        Me.panFollowUp.Location = New System.Drawing.Point(0, 0)
        Me.panFollowUp.Name = "panFollowUp"
        Me.panFollowUp.Size = New System.Drawing.Size(291, 134)
        Me.panFollowUp.TabIndex = 5
        Me.panFollowUp.Text = "PanelControl4"
        Me.panFollowUp.Visible = False
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.cmdFolClose)
        Me.PanelControl4.Controls.Add(Me.cmdFolSave)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(2, 100)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(287, 32)
        Me.PanelControl4.TabIndex = 2
        Me.PanelControl4.Text = "PanelControl4"
        '
        'cmdFolClose
        '
        Me.cmdFolClose.ImageIndex = 7
        Me.cmdFolClose.Location = New System.Drawing.Point(198, 4)
        Me.cmdFolClose.Name = "cmdFolClose"
        Me.cmdFolClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdFolClose.TabIndex = 1
        Me.cmdFolClose.Text = "Cancel"
        '
        'cmdFolSave
        '
        Me.cmdFolSave.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuPopup
        Me.cmdFolSave.ImageIndex = 1
        Me.cmdFolSave.Location = New System.Drawing.Point(120, 4)
        Me.cmdFolSave.Name = "cmdFolSave"
        Me.cmdFolSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdFolSave.TabIndex = 0
        Me.cmdFolSave.Text = "OK"
        '
        'dtpFolDate
        '
        Me.dtpFolDate.EditValue = Nothing
        Me.dtpFolDate.Location = New System.Drawing.Point(60, 13)
        Me.dtpFolDate.Name = "dtpFolDate"
        Me.dtpFolDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpFolDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFolDate.Size = New System.Drawing.Size(112, 20)
        Me.dtpFolDate.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "* Remark:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(18, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Date:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFolRemark
        '
        Me.txtFolRemark.Location = New System.Drawing.Point(60, 37)
        Me.txtFolRemark.Name = "txtFolRemark"
        Me.txtFolRemark.Properties.MaxLength = 400
        Me.txtFolRemark.Size = New System.Drawing.Size(216, 56)
        Me.txtFolRemark.TabIndex = 1
        '
        'panContract
        '
        Me.panContract.Controls.Add(Me.txtSignedBy)
        Me.panContract.Controls.Add(Me.ButtonEdit1)
        Me.panContract.Controls.Add(Me.Label1)
        Me.panContract.Controls.Add(Me.PanelControl9)
        Me.panContract.Controls.Add(Me.Label15)
        Me.panContract.Controls.Add(Me.Label12)
        Me.panContract.Controls.Add(Me.Label14)
        Me.panContract.Controls.Add(Me.dtpStartDate)
        Me.panContract.Controls.Add(Me.txtConRemark)
        Me.panContract.Controls.Add(Me.Label9)
        Me.panContract.Controls.Add(Me.dtpEndDate)
        Me.panContract.Location = New System.Drawing.Point(104, 152)
        Me.panContract.Name = "panContract"
        Me.panContract.Size = New System.Drawing.Size(311, 184)
        Me.panContract.TabIndex = 6
        Me.panContract.Text = "PanelControl8"
        Me.panContract.Visible = False
        '
        'txtSignedBy
        '
        Me.txtSignedBy.EnterMoveNextControl = True
        Me.txtSignedBy.Location = New System.Drawing.Point(80, 8)
        Me.txtSignedBy.Name = "txtSignedBy"
        Me.txtSignedBy.Properties.ReadOnly = True
        Me.txtSignedBy.Size = New System.Drawing.Size(224, 20)
        Me.txtSignedBy.TabIndex = 0
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(80, 123)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.ReadOnly = True
        Me.ButtonEdit1.Size = New System.Drawing.Size(220, 20)
        Me.ButtonEdit1.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(2, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Attachment:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelControl9
        '
        Me.PanelControl9.Controls.Add(Me.cmdConClose)
        Me.PanelControl9.Controls.Add(Me.cmdConSave)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl9.Location = New System.Drawing.Point(2, 150)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(307, 32)
        Me.PanelControl9.TabIndex = 5
        Me.PanelControl9.Text = "PanelControl9"
        '
        'cmdConClose
        '
        Me.cmdConClose.ImageIndex = 7
        Me.cmdConClose.Location = New System.Drawing.Point(216, 4)
        Me.cmdConClose.Name = "cmdConClose"
        Me.cmdConClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdConClose.TabIndex = 1
        Me.cmdConClose.Text = "Cancel"
        '
        'cmdConSave
        '
        Me.cmdConSave.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuPopup
        Me.cmdConSave.ImageIndex = 1
        Me.cmdConSave.Location = New System.Drawing.Point(136, 4)
        Me.cmdConSave.Name = "cmdConSave"
        Me.cmdConSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdConSave.TabIndex = 0
        Me.cmdConSave.Text = "OK"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(24, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 20)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Remark:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 20)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = " End Date:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(2, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "* Signed By:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpStartDate
        '
        Me.dtpStartDate.EditValue = Nothing
        Me.dtpStartDate.Location = New System.Drawing.Point(80, 32)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpStartDate.Size = New System.Drawing.Size(112, 20)
        Me.dtpStartDate.TabIndex = 1
        '
        'txtConRemark
        '
        Me.txtConRemark.Location = New System.Drawing.Point(80, 80)
        Me.txtConRemark.Name = "txtConRemark"
        Me.txtConRemark.Properties.MaxLength = 400
        Me.txtConRemark.Size = New System.Drawing.Size(221, 40)
        Me.txtConRemark.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = " Start Date:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpEndDate
        '
        Me.dtpEndDate.EditValue = Nothing
        Me.dtpEndDate.Location = New System.Drawing.Point(80, 56)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpEndDate.Size = New System.Drawing.Size(112, 20)
        Me.dtpEndDate.TabIndex = 2
        '
        'frmFollowUpContractEntry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(442, 351)
        Me.Controls.Add(Me.panContract)
        Me.Controls.Add(Me.panFollowUp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowUpContractEntry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmFollowUpContractEntry"
        CType(Me.panFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFollowUp.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.dtpFolDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFolRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panContract, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panContract.ResumeLayout(False)
        CType(Me.txtSignedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.dtpStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
