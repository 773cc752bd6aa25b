<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmEducationEntry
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblCType As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents lblMajSubject As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents lblPassMY As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtGrade As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAchive As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cmbQualType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSkills As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtYearPass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtQual As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMajSub As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtInstitute As DevExpress.XtraEditors.TextEdit
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtAchive = New DevExpress.XtraEditors.MemoEdit
        Me.lblCType = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.lblMajSubject = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.lblPassMY = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.cmbQualType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtGrade = New DevExpress.XtraEditors.TextEdit
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSkills = New DevExpress.XtraEditors.MemoEdit
        Me.txtYearPass = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtMajSub = New DevExpress.XtraEditors.TextEdit
        Me.txtQual = New DevExpress.XtraEditors.TextEdit
        Me.txtInstitute = New DevExpress.XtraEditors.TextEdit
        CType(Me.txtAchive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbQualType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSkills.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtMajSub.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQual.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstitute.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAchive
        '
        Me.txtAchive.Location = New System.Drawing.Point(97, 159)
        Me.txtAchive.Name = "txtAchive"
        CType(Me.txtAchive.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaxLength = 450
        Me.txtAchive.Size = New System.Drawing.Size(314, 42)
        Me.txtAchive.TabIndex = 7
        '
        'lblCType
        '
        Me.lblCType.Location = New System.Drawing.Point(10, 15)
        Me.lblCType.Name = "lblCType"
        Me.lblCType.Size = New System.Drawing.Size(83, 20)
        Me.lblCType.TabIndex = 0
        Me.lblCType.Text = "* Qualification:"
        Me.lblCType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(241, 15)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(45, 20)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Type:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMajSubject
        '
        Me.lblMajSubject.Location = New System.Drawing.Point(1, 40)
        Me.lblMajSubject.Name = "lblMajSubject"
        Me.lblMajSubject.Size = New System.Drawing.Size(92, 20)
        Me.lblMajSubject.TabIndex = 4
        Me.lblMajSubject.Text = "* Major Subject:"
        Me.lblMajSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(10, 62)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(83, 20)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "* Institute:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassMY
        '
        Me.lblPassMY.Location = New System.Drawing.Point(6, 85)
        Me.lblPassMY.Name = "lblPassMY"
        Me.lblPassMY.Size = New System.Drawing.Size(87, 20)
        Me.lblPassMY.TabIndex = 8
        Me.lblPassMY.Text = "Year of Passing:"
        Me.lblPassMY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(8, 154)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(80, 29)
        Me.Label53.TabIndex = 14
        Me.Label53.Text = "Academic Achievements:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbQualType
        '
        Me.cmbQualType.Location = New System.Drawing.Point(289, 16)
        Me.cmbQualType.Name = "cmbQualType"
        Me.cmbQualType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbQualType.Properties.Items.AddRange(New Object() {"Full Time", "Part Time", "Correspondence"})
        Me.cmbQualType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbQualType.Size = New System.Drawing.Size(121, 20)
        Me.cmbQualType.TabIndex = 1
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(219, 88)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(103, 20)
        Me.Label54.TabIndex = 10
        Me.Label54.Text = "Grade/Percentage:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGrade
        '
        Me.txtGrade.Location = New System.Drawing.Point(320, 88)
        Me.txtGrade.Name = "txtGrade"
        Me.txtGrade.Properties.MaxLength = 20
        Me.txtGrade.Size = New System.Drawing.Size(91, 20)
        Me.txtGrade.TabIndex = 5
        '
        'cmdSave
        '
        Me.cmdSave.ImageIndex = 7
        Me.cmdSave.Location = New System.Drawing.Point(267, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "OK"
        '
        'cmdClose
        '
        Me.cmdClose.ImageIndex = 2
        Me.cmdClose.Location = New System.Drawing.Point(347, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Skills Learnt:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSkills
        '
        Me.txtSkills.Location = New System.Drawing.Point(97, 113)
        Me.txtSkills.Name = "txtSkills"
        CType(Me.txtSkills.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaxLength = 450
        Me.txtSkills.Size = New System.Drawing.Size(314, 42)
        Me.txtSkills.TabIndex = 6
        '
        'txtYearPass
        '
        Me.txtYearPass.Location = New System.Drawing.Point(97, 88)
        Me.txtYearPass.Name = "txtYearPass"
        Me.txtYearPass.Properties.MaxLength = 20
        Me.txtYearPass.Size = New System.Drawing.Size(114, 20)
        Me.txtYearPass.TabIndex = 4
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmdSave)
        Me.PanelControl1.Controls.Add(Me.cmdClose)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 232)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(440, 40)
        Me.PanelControl1.TabIndex = 8
        Me.PanelControl1.Text = "PanelControl1"
        '
        'txtMajSub
        '
        Me.txtMajSub.Location = New System.Drawing.Point(96, 40)
        Me.txtMajSub.Name = "txtMajSub"
        CType(Me.txtMajSub.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).ReadOnly = True
        Me.txtMajSub.Size = New System.Drawing.Size(314, 20)
        Me.txtMajSub.TabIndex = 2
        '
        'txtQual
        '
        Me.txtQual.Location = New System.Drawing.Point(96, 16)
        Me.txtQual.Name = "txtQual"
        CType(Me.txtQual.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).ReadOnly = True
        Me.txtQual.Size = New System.Drawing.Size(158, 20)
        Me.txtQual.TabIndex = 0
        '
        'txtInstitute
        '
        Me.txtInstitute.Location = New System.Drawing.Point(96, 64)
        Me.txtInstitute.Name = "txtInstitute"
        CType(Me.txtInstitute.Properties, DevExpress.XtraEditors.Repository.RepositoryItem).ReadOnly = True
        Me.txtInstitute.Size = New System.Drawing.Size(315, 20)
        Me.txtInstitute.TabIndex = 3
        '
        'frmEducationEntry
        '
        Me.Controls.Add(Me.txtInstitute)
        Me.Controls.Add(Me.txtQual)
        Me.Controls.Add(Me.txtMajSub)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.txtYearPass)
        Me.Controls.Add(Me.txtSkills)
        Me.Controls.Add(Me.txtAchive)
        Me.Controls.Add(Me.txtGrade)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.lblMajSubject)
        Me.Controls.Add(Me.cmbQualType)
        Me.Controls.Add(Me.lblCType)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.lblPassMY)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label48)
        Me.Name = "frmEducationEntry"
        Me.Size = New System.Drawing.Size(440, 272)
        CType(Me.txtAchive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbQualType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSkills.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtMajSub.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQual.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstitute.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
