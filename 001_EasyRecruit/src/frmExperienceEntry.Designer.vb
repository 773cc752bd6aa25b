<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExperienceEntry
#Region " Windows Form Designer generated code "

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dtpJoinDate = New DevExpress.XtraEditors.DateEdit
        Me.dtpLeaveDate = New DevExpress.XtraEditors.DateEdit
        Me.txtAchive = New DevExpress.XtraEditors.MemoEdit
        Me.txtjobTitle = New DevExpress.XtraEditors.TextEdit
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.lblDesig = New System.Windows.Forms.Label
        Me.txtCompany = New DevExpress.XtraEditors.TextEdit
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtSkills = New DevExpress.XtraEditors.MemoEdit
        Me.cmbTillDate = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtLocation = New DevExpress.XtraEditors.TextEdit
        Me.txtIndustry = New DevExpress.XtraEditors.TextEdit
        CType(Me.dtpJoinDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLeaveDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAchive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtjobTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtSkills.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTillDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndustry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpJoinDate
        '
        Me.dtpJoinDate.EditValue = Nothing
        Me.dtpJoinDate.Location = New System.Drawing.Point(123, 88)
        Me.dtpJoinDate.Name = "dtpJoinDate"
        '
        'dtpJoinDate.Properties
        '
        Me.dtpJoinDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.dtpJoinDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpJoinDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpJoinDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtpJoinDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpJoinDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtpJoinDate.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpJoinDate.Size = New System.Drawing.Size(91, 20)
        Me.dtpJoinDate.TabIndex = 3
        '
        'dtpLeaveDate
        '
        Me.dtpLeaveDate.EditValue = Nothing
        Me.dtpLeaveDate.Location = New System.Drawing.Point(296, 88)
        Me.dtpLeaveDate.Name = "dtpLeaveDate"
        '
        'dtpLeaveDate.Properties
        '
        Me.dtpLeaveDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.dtpLeaveDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLeaveDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpLeaveDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtpLeaveDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpLeaveDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtpLeaveDate.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpLeaveDate.Size = New System.Drawing.Size(98, 20)
        Me.dtpLeaveDate.TabIndex = 10
        Me.dtpLeaveDate.TabStop = False
        '
        'txtAchive
        '
        Me.txtAchive.Location = New System.Drawing.Point(123, 177)
        Me.txtAchive.Name = "txtAchive"
        '
        'txtAchive.Properties
        '
        Me.txtAchive.Properties.MaxLength = 400
        Me.txtAchive.Size = New System.Drawing.Size(274, 38)
        Me.txtAchive.TabIndex = 7
        '
        'txtjobTitle
        '
        Me.txtjobTitle.Location = New System.Drawing.Point(123, 40)
        Me.txtjobTitle.Name = "txtjobTitle"
        Me.txtjobTitle.Properties.MaxLength = 50
        Me.txtjobTitle.Size = New System.Drawing.Size(272, 20)
        Me.txtjobTitle.TabIndex = 1
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(12, 16)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(105, 20)
        Me.lblCompany.TabIndex = 0
        Me.lblCompany.Text = "* Company Name:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(31, 63)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(86, 20)
        Me.lblLocation.TabIndex = 4
        Me.lblLocation.Text = "* Job Location:"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(71, 87)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(46, 20)
        Me.Label57.TabIndex = 6
        Me.Label57.Text = "From:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(-13, 174)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(132, 20)
        Me.Label59.TabIndex = 15
        Me.Label59.Text = "Work Achievements:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDesig
        '
        Me.lblDesig.Location = New System.Drawing.Point(31, 39)
        Me.lblDesig.Name = "lblDesig"
        Me.lblDesig.Size = New System.Drawing.Size(86, 20)
        Me.lblDesig.TabIndex = 2
        Me.lblDesig.Text = "* Job Title:"
        Me.lblDesig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(123, 16)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Properties.MaxLength = 50
        Me.txtCompany.Size = New System.Drawing.Size(272, 20)
        Me.txtCompany.TabIndex = 0
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(272, 88)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(32, 20)
        Me.Label55.TabIndex = 8
        Me.Label55.Text = "To:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(15, 110)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(102, 20)
        Me.Label61.TabIndex = 11
        Me.Label61.Text = "* Industry Type:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(39, 133)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(78, 20)
        Me.Label62.TabIndex = 13
        Me.Label62.Text = "Skills Applied:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ImageIndex = 7
        Me.cmdSave.Location = New System.Drawing.Point(252, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "OK"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.ImageIndex = 2
        Me.cmdClose.Location = New System.Drawing.Point(332, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Cancel"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmdSave)
        Me.PanelControl1.Controls.Add(Me.cmdClose)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 256)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(424, 40)
        Me.PanelControl1.TabIndex = 8
        Me.PanelControl1.Text = "PanelControl1"
        '
        'txtSkills
        '
        Me.txtSkills.Location = New System.Drawing.Point(123, 136)
        Me.txtSkills.Name = "txtSkills"
        '
        'txtSkills.Properties
        '
        Me.txtSkills.Properties.MaxLength = 400
        Me.txtSkills.Size = New System.Drawing.Size(274, 38)
        Me.txtSkills.TabIndex = 6
        '
        'cmbTillDate
        '
        Me.cmbTillDate.Location = New System.Drawing.Point(280, 88)
        Me.cmbTillDate.Name = "cmbTillDate"
        '
        'cmbTillDate.Properties
        '
        Me.cmbTillDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.cmbTillDate.Properties.Items.AddRange(New Object() {"", "Till Date"})
        Me.cmbTillDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTillDate.Size = New System.Drawing.Size(98, 20)
        Me.cmbTillDate.TabIndex = 4
        Me.cmbTillDate.Visible = False
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(123, 64)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Properties.MaxLength = 30
        Me.txtLocation.Size = New System.Drawing.Size(272, 20)
        Me.txtLocation.TabIndex = 2
        '
        'txtIndustry
        '
        Me.txtIndustry.Location = New System.Drawing.Point(122, 112)
        Me.txtIndustry.Name = "txtIndustry"
        '
        'txtIndustry.Properties
        '
        Me.txtIndustry.Properties.ReadOnly = True
        Me.txtIndustry.Size = New System.Drawing.Size(274, 20)
        Me.txtIndustry.TabIndex = 5
        '
        'frmExperienceEntry
        '
        Me.Controls.Add(Me.txtIndustry)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.txtSkills)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.dtpLeaveDate)
        Me.Controls.Add(Me.txtAchive)
        Me.Controls.Add(Me.txtjobTitle)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.dtpJoinDate)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblDesig)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.cmbTillDate)
        Me.Name = "frmExperienceEntry"
        Me.Size = New System.Drawing.Size(424, 296)
        CType(Me.dtpJoinDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLeaveDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAchive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtjobTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtSkills.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTillDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndustry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents dtpJoinDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpLeaveDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lblDesig As System.Windows.Forms.Label
    Friend WithEvents txtCompany As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtAchive As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtjobTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtSkills As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cmbTillDate As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtLocation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIndustry As DevExpress.XtraEditors.TextEdit
End Class
