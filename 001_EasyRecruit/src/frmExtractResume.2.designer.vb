Partial Class frmExtractResume
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtResumePath = New DevExpress.XtraEditors.TextEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.txtPosLvl = New DevExpress.XtraEditors.TextEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtExperience = New DevExpress.XtraEditors.TextEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtExpSal = New DevExpress.XtraEditors.TextEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSkills = New DevExpress.XtraEditors.TextEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtSalary = New DevExpress.XtraEditors.TextEdit
        Me.dtpRegDate = New DevExpress.XtraEditors.DateEdit
        Me.cmbStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtLName = New DevExpress.XtraEditors.TextEdit
        Me.dtpDOB = New DevExpress.XtraEditors.DateEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbGender = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmbMaritalStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbPrefix = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtFName = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtCountry1 = New DevExpress.XtraEditors.TextEdit
        Me.txtState = New DevExpress.XtraEditors.TextEdit
        Me.txtCity1 = New DevExpress.XtraEditors.TextEdit
        Me.txtAdd3 = New DevExpress.XtraEditors.TextEdit
        Me.txtAdd2 = New DevExpress.XtraEditors.TextEdit
        Me.txtAdd1 = New DevExpress.XtraEditors.TextEdit
        Me.txtPin1 = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.txtHphone = New DevExpress.XtraEditors.TextEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtOphone = New DevExpress.XtraEditors.TextEdit
        Me.txtMobile = New DevExpress.XtraEditors.TextEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lstWorkType = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.grbExperience = New DevExpress.XtraEditors.GroupControl
        Me.grdExperience = New DevExpress.XtraGrid.GridControl
        Me.viewExperience = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.cmdExpAdd = New DevExpress.XtraEditors.SimpleButton
        Me.cmdExpUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.cmdExpDelete = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.grbEducation = New DevExpress.XtraEditors.GroupControl
        Me.grdEducation = New DevExpress.XtraGrid.GridControl
        Me.viewEducation = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.cmdEduUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.cmdEduAdd = New DevExpress.XtraEditors.SimpleButton
        Me.cmdEduDelete = New DevExpress.XtraEditors.SimpleButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbPasingYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbPassingMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton
        Me.chkWordWrap = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRes = New System.Windows.Forms.RichTextBox
        CType(Me.txtResumePath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.txtPosLvl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExperience.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpSal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSkills.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpRegDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGender.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMaritalStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPrefix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtCountry1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPin1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtHphone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOphone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.lstWorkType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.grbExperience, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbExperience.SuspendLayout()
        CType(Me.grdExperience, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewExperience, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grbEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEducation.SuspendLayout()
        CType(Me.grdEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.cmbPasingYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPassingMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkWordWrap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtResumePath
        '
        Me.txtResumePath.Location = New System.Drawing.Point(118, 4)
        Me.txtResumePath.Name = "txtResumePath"
        Me.txtResumePath.Properties.ReadOnly = True
        Me.txtResumePath.Size = New System.Drawing.Size(450, 20)
        Me.txtResumePath.TabIndex = 1
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(408, 31)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(564, 416)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.txtPosLvl)
        Me.XtraTabPage1.Controls.Add(Me.Label22)
        Me.XtraTabPage1.Controls.Add(Me.Label21)
        Me.XtraTabPage1.Controls.Add(Me.txtExperience)
        Me.XtraTabPage1.Controls.Add(Me.Label17)
        Me.XtraTabPage1.Controls.Add(Me.txtExpSal)
        Me.XtraTabPage1.Controls.Add(Me.Label15)
        Me.XtraTabPage1.Controls.Add(Me.txtSkills)
        Me.XtraTabPage1.Controls.Add(Me.Label13)
        Me.XtraTabPage1.Controls.Add(Me.txtSalary)
        Me.XtraTabPage1.Controls.Add(Me.dtpRegDate)
        Me.XtraTabPage1.Controls.Add(Me.cmbStatus)
        Me.XtraTabPage1.Controls.Add(Me.Label3)
        Me.XtraTabPage1.Controls.Add(Me.Label2)
        Me.XtraTabPage1.Controls.Add(Me.Label14)
        Me.XtraTabPage1.Controls.Add(Me.txtLName)
        Me.XtraTabPage1.Controls.Add(Me.dtpDOB)
        Me.XtraTabPage1.Controls.Add(Me.Label4)
        Me.XtraTabPage1.Controls.Add(Me.cmbGender)
        Me.XtraTabPage1.Controls.Add(Me.Label27)
        Me.XtraTabPage1.Controls.Add(Me.Label28)
        Me.XtraTabPage1.Controls.Add(Me.cmbMaritalStatus)
        Me.XtraTabPage1.Controls.Add(Me.cmbPrefix)
        Me.XtraTabPage1.Controls.Add(Me.txtFName)
        Me.XtraTabPage1.Controls.Add(Me.Label5)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage1.Controls.Add(Me.Label19)
        Me.XtraTabPage1.Controls.Add(Me.txtEmail)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(555, 386)
        Me.XtraTabPage1.Text = "Personal Details"
        '
        'txtPosLvl
        '
        Me.txtPosLvl.Location = New System.Drawing.Point(396, 241)
        Me.txtPosLvl.Name = "txtPosLvl"
        Me.txtPosLvl.Properties.ReadOnly = True
        Me.txtPosLvl.Size = New System.Drawing.Size(140, 20)
        Me.txtPosLvl.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(278, 241)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(124, 20)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "*Current Position Level:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(274, 274)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(254, 20)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "(Format: YY.MM   2yrs-11mths will be  2.11)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExperience
        '
        Me.txtExperience.Location = New System.Drawing.Point(126, 274)
        Me.txtExperience.Name = "txtExperience"
        Me.txtExperience.Properties.Mask.EditMask = "\d?\d?\.\d?\d?"
        Me.txtExperience.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtExperience.Size = New System.Drawing.Size(145, 20)
        Me.txtExperience.TabIndex = 11
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(4, 322)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 20)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Expected Rate/Salary:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExpSal
        '
        Me.txtExpSal.AllowDrop = True
        Me.txtExpSal.Location = New System.Drawing.Point(126, 322)
        Me.txtExpSal.Name = "txtExpSal"
        Me.txtExpSal.Properties.MaxLength = 7
        Me.txtExpSal.Size = New System.Drawing.Size(145, 20)
        Me.txtExpSal.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(18, 275)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(105, 18)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "* Total Experience:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSkills
        '
        Me.txtSkills.AllowDrop = True
        Me.txtSkills.Location = New System.Drawing.Point(125, 298)
        Me.txtSkills.Name = "txtSkills"
        Me.txtSkills.Properties.MaxLength = 280
        Me.txtSkills.Size = New System.Drawing.Size(411, 20)
        Me.txtSkills.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(278, 322)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 20)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Current Rate/Salary:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSalary
        '
        Me.txtSalary.AllowDrop = True
        Me.txtSalary.Location = New System.Drawing.Point(392, 322)
        Me.txtSalary.Name = "txtSalary"
        Me.txtSalary.Properties.MaxLength = 7
        Me.txtSalary.Size = New System.Drawing.Size(145, 20)
        Me.txtSalary.TabIndex = 14
        '
        'dtpRegDate
        '
        Me.dtpRegDate.EditValue = Nothing
        Me.dtpRegDate.Location = New System.Drawing.Point(126, 346)
        Me.dtpRegDate.Name = "dtpRegDate"
        Me.dtpRegDate.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpRegDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpRegDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpRegDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtpRegDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpRegDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtpRegDate.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpRegDate.Size = New System.Drawing.Size(145, 20)
        Me.dtpRegDate.TabIndex = 15
        '
        'cmbStatus
        '
        Me.cmbStatus.Location = New System.Drawing.Point(392, 346)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStatus.Properties.Items.AddRange(New Object() {"Available", "Unavailable"})
        Me.cmbStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStatus.Size = New System.Drawing.Size(145, 20)
        Me.cmbStatus.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(278, 346)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "* Candidate Status:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 346)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 18)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "* Registration Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(4, 298)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 18)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Skills/Expertise Area:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLName
        '
        Me.txtLName.AllowDrop = True
        Me.txtLName.EditValue = "[ Last Name ]"
        Me.txtLName.Location = New System.Drawing.Point(330, 8)
        Me.txtLName.Name = "txtLName"
        Me.txtLName.Properties.MaxLength = 38
        Me.txtLName.Size = New System.Drawing.Size(166, 20)
        Me.txtLName.TabIndex = 2
        '
        'dtpDOB
        '
        Me.dtpDOB.EditValue = Nothing
        Me.dtpDOB.Location = New System.Drawing.Point(329, 33)
        Me.dtpDOB.Name = "dtpDOB"
        Me.dtpDOB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtpDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDOB.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpDOB.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtpDOB.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpDOB.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.dtpDOB.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpDOB.Size = New System.Drawing.Size(125, 20)
        Me.dtpDOB.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(273, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "* DOB:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbGender
        '
        Me.cmbGender.Location = New System.Drawing.Point(98, 56)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGender.Properties.Items.AddRange(New Object() {"Not Specified", "Male", "Female"})
        Me.cmbGender.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGender.Size = New System.Drawing.Size(125, 20)
        Me.cmbGender.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(32, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 20)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = " Gender:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(246, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 20)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = " Marital Status:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMaritalStatus
        '
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(329, 56)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMaritalStatus.Properties.Items.AddRange(New Object() {"Not Specified", "Married", "Single"})
        Me.cmbMaritalStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(125, 20)
        Me.cmbMaritalStatus.TabIndex = 6
        '
        'cmbPrefix
        '
        Me.cmbPrefix.Location = New System.Drawing.Point(98, 8)
        Me.cmbPrefix.Name = "cmbPrefix"
        Me.cmbPrefix.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPrefix.Properties.Items.AddRange(New Object() {"Mr.", "Ms.", "Dr.", "Prof."})
        Me.cmbPrefix.Properties.MaxLength = 6
        Me.cmbPrefix.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPrefix.Size = New System.Drawing.Size(62, 20)
        Me.cmbPrefix.TabIndex = 0
        '
        'txtFName
        '
        Me.txtFName.AllowDrop = True
        Me.txtFName.EditValue = "[ First Name ]"
        Me.txtFName.Location = New System.Drawing.Point(168, 8)
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Properties.MaxLength = 70
        Me.txtFName.Size = New System.Drawing.Size(158, 20)
        Me.txtFName.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(29, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "* Name:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtCountry1)
        Me.GroupControl2.Controls.Add(Me.txtState)
        Me.GroupControl2.Controls.Add(Me.txtCity1)
        Me.GroupControl2.Controls.Add(Me.txtAdd3)
        Me.GroupControl2.Controls.Add(Me.txtAdd2)
        Me.GroupControl2.Controls.Add(Me.txtAdd1)
        Me.GroupControl2.Controls.Add(Me.txtPin1)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Controls.Add(Me.Label8)
        Me.GroupControl2.Controls.Add(Me.Label10)
        Me.GroupControl2.Location = New System.Drawing.Point(2, 80)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(272, 188)
        Me.GroupControl2.TabIndex = 7
        Me.GroupControl2.Text = "Contact Address"
        '
        'txtCountry1
        '
        Me.txtCountry1.Location = New System.Drawing.Point(89, 136)
        Me.txtCountry1.Name = "txtCountry1"
        Me.txtCountry1.Properties.ReadOnly = True
        Me.txtCountry1.Size = New System.Drawing.Size(175, 20)
        Me.txtCountry1.TabIndex = 5
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(89, 113)
        Me.txtState.Name = "txtState"
        Me.txtState.Properties.ReadOnly = True
        Me.txtState.Size = New System.Drawing.Size(175, 20)
        Me.txtState.TabIndex = 4
        '
        'txtCity1
        '
        Me.txtCity1.Location = New System.Drawing.Point(89, 91)
        Me.txtCity1.Name = "txtCity1"
        Me.txtCity1.Properties.ReadOnly = True
        Me.txtCity1.Size = New System.Drawing.Size(175, 20)
        Me.txtCity1.TabIndex = 3
        '
        'txtAdd3
        '
        Me.txtAdd3.AllowDrop = True
        Me.txtAdd3.Location = New System.Drawing.Point(89, 69)
        Me.txtAdd3.Name = "txtAdd3"
        Me.txtAdd3.Properties.MaxLength = 45
        Me.txtAdd3.Size = New System.Drawing.Size(175, 20)
        Me.txtAdd3.TabIndex = 2
        '
        'txtAdd2
        '
        Me.txtAdd2.AllowDrop = True
        Me.txtAdd2.Location = New System.Drawing.Point(89, 47)
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Properties.MaxLength = 45
        Me.txtAdd2.Size = New System.Drawing.Size(175, 20)
        Me.txtAdd2.TabIndex = 1
        '
        'txtAdd1
        '
        Me.txtAdd1.AllowDrop = True
        Me.txtAdd1.Location = New System.Drawing.Point(89, 25)
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Properties.MaxLength = 45
        Me.txtAdd1.Size = New System.Drawing.Size(175, 20)
        Me.txtAdd1.TabIndex = 0
        '
        'txtPin1
        '
        Me.txtPin1.AllowDrop = True
        Me.txtPin1.Location = New System.Drawing.Point(89, 158)
        Me.txtPin1.Name = "txtPin1"
        Me.txtPin1.Properties.MaxLength = 15
        Me.txtPin1.Size = New System.Drawing.Size(175, 20)
        Me.txtPin1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 18)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "* State/County:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl3.Location = New System.Drawing.Point(22, 70)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(65, 18)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = " Address 3:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl2.Location = New System.Drawing.Point(22, 49)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(65, 18)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = " Address 2:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl1.Location = New System.Drawing.Point(16, 27)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(71, 18)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "* Address 1:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(18, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "* City:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(0, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 20)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Postal/Zip Code:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(22, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 20)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "* Country:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.txtHphone)
        Me.GroupControl4.Controls.Add(Me.Label16)
        Me.GroupControl4.Controls.Add(Me.Label18)
        Me.GroupControl4.Controls.Add(Me.Label20)
        Me.GroupControl4.Controls.Add(Me.txtOphone)
        Me.GroupControl4.Controls.Add(Me.txtMobile)
        Me.GroupControl4.Location = New System.Drawing.Point(280, 80)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(261, 92)
        Me.GroupControl4.TabIndex = 8
        Me.GroupControl4.Text = "Contact Option"
        '
        'txtHphone
        '
        Me.txtHphone.AllowDrop = True
        Me.txtHphone.Location = New System.Drawing.Point(85, 27)
        Me.txtHphone.Name = "txtHphone"
        Me.txtHphone.Properties.MaxLength = 30
        Me.txtHphone.Size = New System.Drawing.Size(168, 20)
        Me.txtHphone.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(9, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Home Phone:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(9, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 20)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Office Phone:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(9, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 20)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Mobile:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOphone
        '
        Me.txtOphone.AllowDrop = True
        Me.txtOphone.Location = New System.Drawing.Point(85, 47)
        Me.txtOphone.Name = "txtOphone"
        Me.txtOphone.Properties.Mask.EditMask = "\d?\d?\d?\d?\d?\d?\d?\d?\d?\d?\d?\d?"
        Me.txtOphone.Properties.MaxLength = 30
        Me.txtOphone.Size = New System.Drawing.Size(168, 20)
        Me.txtOphone.TabIndex = 1
        '
        'txtMobile
        '
        Me.txtMobile.AllowDrop = True
        Me.txtMobile.Location = New System.Drawing.Point(85, 67)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.MaxLength = 19
        Me.txtMobile.Size = New System.Drawing.Size(168, 20)
        Me.txtMobile.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(22, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 20)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "* Email:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrop = True
        Me.txtEmail.Location = New System.Drawing.Point(98, 32)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.MaxLength = 60
        Me.txtEmail.Size = New System.Drawing.Size(168, 20)
        Me.txtEmail.TabIndex = 3
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.lstWorkType)
        Me.GroupControl1.Location = New System.Drawing.Point(280, 176)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(260, 62)
        Me.GroupControl1.TabIndex = 9
        Me.GroupControl1.Text = "* Job Type"
        '
        'lstWorkType
        '
        Me.lstWorkType.CheckOnClick = True
        Me.lstWorkType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstWorkType.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Contract"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Part Time"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Permanent"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Freelance")})
        Me.lstWorkType.Location = New System.Drawing.Point(2, 20)
        Me.lstWorkType.MultiColumn = True
        Me.lstWorkType.Name = "lstWorkType"
        Me.lstWorkType.Size = New System.Drawing.Size(256, 40)
        Me.lstWorkType.TabIndex = 0
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.grbExperience)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl4)
        Me.XtraTabPage2.Controls.Add(Me.grbEducation)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(555, 386)
        Me.XtraTabPage2.Text = "Educational && Experience Details"
        '
        'grbExperience
        '
        Me.grbExperience.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grbExperience.AppearanceCaption.Options.UseFont = True
        Me.grbExperience.AppearanceCaption.Options.UseTextOptions = True
        Me.grbExperience.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grbExperience.Controls.Add(Me.grdExperience)
        Me.grbExperience.Controls.Add(Me.PanelControl3)
        Me.grbExperience.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbExperience.Location = New System.Drawing.Point(0, 184)
        Me.grbExperience.Name = "grbExperience"
        Me.grbExperience.Size = New System.Drawing.Size(555, 202)
        Me.grbExperience.TabIndex = 2
        Me.grbExperience.Text = "Experience Details"
        '
        'grdExperience
        '
        Me.grdExperience.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdExperience.EmbeddedNavigator
        '
        Me.grdExperience.EmbeddedNavigator.Name = ""
        Me.grdExperience.Location = New System.Drawing.Point(2, 20)
        Me.grdExperience.MainView = Me.viewExperience
        Me.grdExperience.Name = "grdExperience"
        Me.grdExperience.Size = New System.Drawing.Size(551, 148)
        Me.grdExperience.TabIndex = 1
        Me.grdExperience.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewExperience})
        '
        'viewExperience
        '
        Me.viewExperience.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.viewExperience.GridControl = Me.grdExperience
        Me.viewExperience.Name = "viewExperience"
        Me.viewExperience.OptionsBehavior.Editable = False
        Me.viewExperience.OptionsCustomization.AllowColumnMoving = False
        Me.viewExperience.OptionsCustomization.AllowFilter = False
        Me.viewExperience.OptionsDetail.AllowZoomDetail = False
        Me.viewExperience.OptionsDetail.EnableMasterViewMode = False
        Me.viewExperience.OptionsDetail.ShowDetailTabs = False
        Me.viewExperience.OptionsDetail.SmartDetailExpand = False
        Me.viewExperience.OptionsMenu.EnableColumnMenu = False
        Me.viewExperience.OptionsMenu.EnableFooterMenu = False
        Me.viewExperience.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewExperience.OptionsNavigation.UseTabKey = False
        Me.viewExperience.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewExperience.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewExperience.OptionsView.ShowGroupPanel = False
        Me.viewExperience.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.cmdExpAdd)
        Me.PanelControl3.Controls.Add(Me.cmdExpUpdate)
        Me.PanelControl3.Controls.Add(Me.cmdExpDelete)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(2, 168)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(551, 32)
        Me.PanelControl3.TabIndex = 15
        Me.PanelControl3.Text = "PanelControl3"
        '
        'cmdExpAdd
        '
        Me.cmdExpAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExpAdd.ImageIndex = 1
        Me.cmdExpAdd.Location = New System.Drawing.Point(357, 4)
        Me.cmdExpAdd.Name = "cmdExpAdd"
        Me.cmdExpAdd.Size = New System.Drawing.Size(62, 25)
        Me.cmdExpAdd.TabIndex = 0
        Me.cmdExpAdd.Text = "New"
        '
        'cmdExpUpdate
        '
        Me.cmdExpUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExpUpdate.ImageIndex = 7
        Me.cmdExpUpdate.Location = New System.Drawing.Point(419, 4)
        Me.cmdExpUpdate.Name = "cmdExpUpdate"
        Me.cmdExpUpdate.Size = New System.Drawing.Size(62, 25)
        Me.cmdExpUpdate.TabIndex = 14
        Me.cmdExpUpdate.Text = "Edit"
        '
        'cmdExpDelete
        '
        Me.cmdExpDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExpDelete.ImageIndex = 2
        Me.cmdExpDelete.Location = New System.Drawing.Point(481, 4)
        Me.cmdExpDelete.Name = "cmdExpDelete"
        Me.cmdExpDelete.Size = New System.Drawing.Size(62, 25)
        Me.cmdExpDelete.TabIndex = 0
        Me.cmdExpDelete.Text = "Delete"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 168)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(555, 16)
        Me.PanelControl4.TabIndex = 3
        Me.PanelControl4.Text = "PanelControl4"
        '
        'grbEducation
        '
        Me.grbEducation.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grbEducation.AppearanceCaption.Options.UseFont = True
        Me.grbEducation.AppearanceCaption.Options.UseTextOptions = True
        Me.grbEducation.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grbEducation.Controls.Add(Me.grdEducation)
        Me.grbEducation.Controls.Add(Me.PanelControl2)
        Me.grbEducation.Controls.Add(Me.Label9)
        Me.grbEducation.Controls.Add(Me.cmbPasingYear)
        Me.grbEducation.Controls.Add(Me.cmbPassingMonth)
        Me.grbEducation.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbEducation.Location = New System.Drawing.Point(0, 0)
        Me.grbEducation.Name = "grbEducation"
        Me.grbEducation.Size = New System.Drawing.Size(555, 168)
        Me.grbEducation.TabIndex = 1
        Me.grbEducation.Text = "Educational Details"
        '
        'grdEducation
        '
        Me.grdEducation.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdEducation.EmbeddedNavigator
        '
        Me.grdEducation.EmbeddedNavigator.Name = ""
        Me.grdEducation.Location = New System.Drawing.Point(2, 20)
        Me.grdEducation.MainView = Me.viewEducation
        Me.grdEducation.Name = "grdEducation"
        Me.grdEducation.Size = New System.Drawing.Size(551, 114)
        Me.grdEducation.TabIndex = 9
        Me.grdEducation.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewEducation})
        '
        'viewEducation
        '
        Me.viewEducation.GridControl = Me.grdEducation
        Me.viewEducation.Name = "viewEducation"
        Me.viewEducation.OptionsBehavior.Editable = False
        Me.viewEducation.OptionsMenu.EnableColumnMenu = False
        Me.viewEducation.OptionsMenu.EnableFooterMenu = False
        Me.viewEducation.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewEducation.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewEducation.OptionsView.ShowGroupPanel = False
        Me.viewEducation.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.cmdEduUpdate)
        Me.PanelControl2.Controls.Add(Me.cmdEduAdd)
        Me.PanelControl2.Controls.Add(Me.cmdEduDelete)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(2, 134)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(551, 32)
        Me.PanelControl2.TabIndex = 30
        Me.PanelControl2.Text = "PanelControl2"
        '
        'cmdEduUpdate
        '
        Me.cmdEduUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEduUpdate.ImageIndex = 7
        Me.cmdEduUpdate.Location = New System.Drawing.Point(419, 5)
        Me.cmdEduUpdate.Name = "cmdEduUpdate"
        Me.cmdEduUpdate.Size = New System.Drawing.Size(62, 25)
        Me.cmdEduUpdate.TabIndex = 11
        Me.cmdEduUpdate.Text = "Edit"
        '
        'cmdEduAdd
        '
        Me.cmdEduAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEduAdd.ImageIndex = 1
        Me.cmdEduAdd.Location = New System.Drawing.Point(357, 5)
        Me.cmdEduAdd.Name = "cmdEduAdd"
        Me.cmdEduAdd.Size = New System.Drawing.Size(62, 25)
        Me.cmdEduAdd.TabIndex = 10
        Me.cmdEduAdd.Text = "New"
        '
        'cmdEduDelete
        '
        Me.cmdEduDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEduDelete.ImageIndex = 2
        Me.cmdEduDelete.Location = New System.Drawing.Point(481, 5)
        Me.cmdEduDelete.Name = "cmdEduDelete"
        Me.cmdEduDelete.Size = New System.Drawing.Size(62, 25)
        Me.cmdEduDelete.TabIndex = 12
        Me.cmdEduDelete.Text = "Delete"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(696, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 20)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Month:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        '
        'cmbPasingYear
        '
        Me.cmbPasingYear.Location = New System.Drawing.Point(686, 20)
        Me.cmbPasingYear.Name = "cmbPasingYear"
        Me.cmbPasingYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPasingYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPasingYear.Size = New System.Drawing.Size(40, 20)
        Me.cmbPasingYear.TabIndex = 6
        Me.cmbPasingYear.Visible = False
        '
        'cmbPassingMonth
        '
        Me.cmbPassingMonth.Location = New System.Drawing.Point(760, 22)
        Me.cmbPassingMonth.Name = "cmbPassingMonth"
        Me.cmbPassingMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPassingMonth.Properties.Items.AddRange(New Object() {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"})
        Me.cmbPassingMonth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPassingMonth.Size = New System.Drawing.Size(80, 20)
        Me.cmbPassingMonth.TabIndex = 7
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.cmdSave)
        Me.PanelControl1.Controls.Add(Me.cmdClose)
        Me.PanelControl1.Controls.Add(Me.chkWordWrap)
        Me.PanelControl1.Location = New System.Drawing.Point(410, 448)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(564, 32)
        Me.PanelControl1.TabIndex = 1
        Me.PanelControl1.Text = "PanelControl1"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(402, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "&Save"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(482, 4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "&Cancel"
        '
        'chkWordWrap
        '
        Me.chkWordWrap.Location = New System.Drawing.Point(11, 8)
        Me.chkWordWrap.Name = "chkWordWrap"
        Me.chkWordWrap.Properties.Caption = "Word Wrap"
        Me.chkWordWrap.Size = New System.Drawing.Size(95, 19)
        Me.chkWordWrap.TabIndex = 0
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.Label6)
        Me.PanelControl5.Controls.Add(Me.txtResumePath)
        Me.PanelControl5.Location = New System.Drawing.Point(405, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(576, 29)
        Me.PanelControl5.TabIndex = 14
        Me.PanelControl5.Text = "PanelControl5"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(14, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Resume Location:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRes
        '
        Me.txtRes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRes.Location = New System.Drawing.Point(8, 8)
        Me.txtRes.Name = "txtRes"
        Me.txtRes.ReadOnly = True
        Me.txtRes.Size = New System.Drawing.Size(390, 468)
        Me.txtRes.TabIndex = 15
        Me.txtRes.Text = ""
        Me.txtRes.WordWrap = False
        '
        'frmExtractResume
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.Controls.Add(Me.txtRes)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelControl5)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Name = "frmExtractResume"
        Me.Size = New System.Drawing.Size(984, 507)
        CType(Me.txtResumePath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.txtPosLvl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExperience.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpSal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSkills.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpRegDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGender.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMaritalStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPrefix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.txtCountry1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPin1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.txtHphone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOphone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.lstWorkType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.grbExperience, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbExperience.ResumeLayout(False)
        CType(Me.grdExperience, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewExperience, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grbEducation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbEducation.ResumeLayout(False)
        CType(Me.grdEducation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewEducation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.cmbPasingYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPassingMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.chkWordWrap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
