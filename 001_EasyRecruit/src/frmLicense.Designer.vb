Partial Class frmLicense
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents cmdContinue As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRegKey As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lblImg As System.Windows.Forms.Label
    Friend WithEvents cmdActivate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdBackAct As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtlastname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtfirstname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmailAct As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtemailFill As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdSubmit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdBackFill As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlTrial As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlActivate As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlSubmit As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblexpired As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rdSelection As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents HyperLinkEdit1 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents chkRead As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtReceiptno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblIhave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIwant As DevExpress.XtraEditors.LabelControl
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLicense))
        Me.lblIhave = New DevExpress.XtraEditors.LabelControl
        Me.cmdContinue = New DevExpress.XtraEditors.SimpleButton
        Me.lblIwant = New DevExpress.XtraEditors.LabelControl
        Me.cmdExit = New DevExpress.XtraEditors.SimpleButton
        Me.rdSelection = New DevExpress.XtraEditors.RadioGroup
        Me.pnlTrial = New DevExpress.XtraEditors.PanelControl
        Me.lblexpired = New DevExpress.XtraEditors.LabelControl
        Me.pnlActivate = New DevExpress.XtraEditors.PanelControl
        Me.cmdActivate = New DevExpress.XtraEditors.SimpleButton
        Me.cmdBackAct = New DevExpress.XtraEditors.SimpleButton
        Me.lblImg = New System.Windows.Forms.Label
        Me.txtRegKey = New DevExpress.XtraEditors.MemoEdit
        Me.txtEmailAct = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.pnlSubmit = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.HyperLinkEdit1 = New DevExpress.XtraEditors.HyperLinkEdit
        Me.chkRead = New DevExpress.XtraEditors.CheckEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtReceiptno = New DevExpress.XtraEditors.TextEdit
        Me.cmdSubmit = New DevExpress.XtraEditors.SimpleButton
        Me.cmdBackFill = New DevExpress.XtraEditors.SimpleButton
        Me.txtemailFill = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.txtlastname = New DevExpress.XtraEditors.TextEdit
        Me.txtfirstname = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        CType(Me.rdSelection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTrial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTrial.SuspendLayout()
        CType(Me.pnlActivate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlActivate.SuspendLayout()
        CType(Me.txtRegKey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailAct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSubmit.SuspendLayout()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceiptno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtemailFill.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlastname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtfirstname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblIhave
        '
        Me.lblIhave.Location = New System.Drawing.Point(114, 145)
        Me.lblIhave.Name = "lblIhave"
        Me.lblIhave.Size = New System.Drawing.Size(296, 32)
        Me.lblIhave.TabIndex = 1
        Me.lblIhave.Text = "Enter your registration key to activate Easy Recruit. It takes only few seconds."
        '
        'cmdContinue
        '
        Me.cmdContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdContinue.Location = New System.Drawing.Point(336, 325)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(70, 25)
        Me.cmdContinue.TabIndex = 0
        Me.cmdContinue.Text = "&Continue"
        '
        'lblIwant
        '
        Me.lblIwant.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIwant.Appearance.Options.UseFont = True
        Me.lblIwant.Location = New System.Drawing.Point(114, 209)
        Me.lblIwant.Name = "lblIwant"
        Me.lblIwant.Size = New System.Drawing.Size(272, 22)
        Me.lblIwant.TabIndex = 3
        Me.lblIwant.Text = "Enter your registration details and get registration key."
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Location = New System.Drawing.Point(408, 325)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(70, 25)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "&Exit"
        '
        'rdSelection
        '
        Me.rdSelection.Location = New System.Drawing.Point(79, 102)
        Me.rdSelection.Name = "rdSelection"
        Me.rdSelection.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdSelection.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdSelection.Properties.Appearance.Options.UseBackColor = True
        Me.rdSelection.Properties.Appearance.Options.UseFont = True
        Me.rdSelection.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdSelection.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "I have a registration key and want to activate Easy Recruit"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "I want to register Easy Recruit"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "I want to try Easy Recruit")})
        Me.rdSelection.Size = New System.Drawing.Size(368, 178)
        Me.rdSelection.TabIndex = 1
        '
        'pnlTrial
        '
        Me.pnlTrial.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlTrial.Appearance.Options.UseBackColor = True
        Me.pnlTrial.BackgroundImage = CType(resources.GetObject("pnlTrial.BackgroundImage"), System.Drawing.Image)
        Me.pnlTrial.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTrial.Controls.Add(Me.lblexpired)
        Me.pnlTrial.Controls.Add(Me.lblIhave)
        Me.pnlTrial.Controls.Add(Me.lblIwant)
        Me.pnlTrial.Controls.Add(Me.cmdContinue)
        Me.pnlTrial.Controls.Add(Me.cmdExit)
        Me.pnlTrial.Controls.Add(Me.rdSelection)
        Me.pnlTrial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTrial.Location = New System.Drawing.Point(0, 0)
        Me.pnlTrial.Name = "pnlTrial"
        Me.pnlTrial.Size = New System.Drawing.Size(490, 359)
        Me.pnlTrial.TabIndex = 12
        Me.pnlTrial.Text = "PanelControl1"
        '
        'lblexpired
        '
        Me.lblexpired.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexpired.Appearance.Options.UseFont = True
        Me.lblexpired.Location = New System.Drawing.Point(114, 261)
        Me.lblexpired.Name = "lblexpired"
        Me.lblexpired.Size = New System.Drawing.Size(326, 38)
        Me.lblexpired.TabIndex = 12
        '
        'pnlActivate
        '
        Me.pnlActivate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlActivate.Appearance.Options.UseBackColor = True
        Me.pnlActivate.BackgroundImage = CType(resources.GetObject("pnlActivate.BackgroundImage"), System.Drawing.Image)
        Me.pnlActivate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlActivate.Controls.Add(Me.cmdActivate)
        Me.pnlActivate.Controls.Add(Me.cmdBackAct)
        Me.pnlActivate.Controls.Add(Me.lblImg)
        Me.pnlActivate.Controls.Add(Me.txtRegKey)
        Me.pnlActivate.Controls.Add(Me.txtEmailAct)
        Me.pnlActivate.Controls.Add(Me.LabelControl5)
        Me.pnlActivate.Controls.Add(Me.LabelControl4)
        Me.pnlActivate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlActivate.Location = New System.Drawing.Point(0, 0)
        Me.pnlActivate.Name = "pnlActivate"
        Me.pnlActivate.Size = New System.Drawing.Size(490, 359)
        Me.pnlActivate.TabIndex = 1
        '
        'cmdActivate
        '
        Me.cmdActivate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdActivate.Location = New System.Drawing.Point(408, 325)
        Me.cmdActivate.Name = "cmdActivate"
        Me.cmdActivate.Size = New System.Drawing.Size(70, 25)
        Me.cmdActivate.TabIndex = 2
        Me.cmdActivate.Text = "&Activate"
        '
        'cmdBackAct
        '
        Me.cmdBackAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBackAct.Location = New System.Drawing.Point(336, 325)
        Me.cmdBackAct.Name = "cmdBackAct"
        Me.cmdBackAct.Size = New System.Drawing.Size(70, 25)
        Me.cmdBackAct.TabIndex = 3
        Me.cmdBackAct.Text = "&Back"
        '
        'lblImg
        '
        Me.lblImg.BackColor = System.Drawing.Color.Transparent
        Me.lblImg.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblImg.ForeColor = System.Drawing.Color.Black
        Me.lblImg.Image = CType(resources.GetObject("lblImg.Image"), System.Drawing.Image)
        Me.lblImg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImg.Location = New System.Drawing.Point(439, 201)
        Me.lblImg.Name = "lblImg"
        Me.lblImg.Size = New System.Drawing.Size(18, 18)
        Me.lblImg.TabIndex = 4
        Me.lblImg.Visible = False
        '
        'txtRegKey
        '
        Me.txtRegKey.Location = New System.Drawing.Point(123, 179)
        Me.txtRegKey.Name = "txtRegKey"
        Me.txtRegKey.Properties.MaxLength = 85
        Me.txtRegKey.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRegKey.Size = New System.Drawing.Size(312, 40)
        Me.txtRegKey.TabIndex = 1
        '
        'txtEmailAct
        '
        Me.txtEmailAct.Location = New System.Drawing.Point(123, 155)
        Me.txtEmailAct.Name = "txtEmailAct"
        Me.txtEmailAct.Properties.MaxLength = 75
        Me.txtEmailAct.Size = New System.Drawing.Size(312, 20)
        Me.txtEmailAct.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.Location = New System.Drawing.Point(20, 179)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(96, 16)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "* Registration Key:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.Location = New System.Drawing.Point(28, 155)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl4.TabIndex = 20
        Me.LabelControl4.Text = "* Email:"
        '
        'pnlSubmit
        '
        Me.pnlSubmit.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlSubmit.Appearance.Options.UseBackColor = True
        Me.pnlSubmit.BackgroundImage = CType(resources.GetObject("pnlSubmit.BackgroundImage"), System.Drawing.Image)
        Me.pnlSubmit.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSubmit.Controls.Add(Me.LabelControl6)
        Me.pnlSubmit.Controls.Add(Me.HyperLinkEdit1)
        Me.pnlSubmit.Controls.Add(Me.chkRead)
        Me.pnlSubmit.Controls.Add(Me.Label7)
        Me.pnlSubmit.Controls.Add(Me.txtReceiptno)
        Me.pnlSubmit.Controls.Add(Me.cmdSubmit)
        Me.pnlSubmit.Controls.Add(Me.cmdBackFill)
        Me.pnlSubmit.Controls.Add(Me.txtemailFill)
        Me.pnlSubmit.Controls.Add(Me.LabelControl23)
        Me.pnlSubmit.Controls.Add(Me.txtlastname)
        Me.pnlSubmit.Controls.Add(Me.txtfirstname)
        Me.pnlSubmit.Controls.Add(Me.LabelControl14)
        Me.pnlSubmit.Controls.Add(Me.LabelControl15)
        Me.pnlSubmit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSubmit.Location = New System.Drawing.Point(0, 0)
        Me.pnlSubmit.Name = "pnlSubmit"
        Me.pnlSubmit.Size = New System.Drawing.Size(490, 359)
        Me.pnlSubmit.TabIndex = 2
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(344, 112)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(128, 16)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "(Fields with * are required)"
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HyperLinkEdit1.EditValue = "I have read and agree to the license terms."
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(67, 327)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.HyperLinkEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.HyperLinkEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(216, 18)
        Me.HyperLinkEdit1.TabIndex = 5
        '
        'chkRead
        '
        Me.chkRead.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRead.Location = New System.Drawing.Point(43, 327)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Properties.Caption = ""
        Me.chkRead.Size = New System.Drawing.Size(16, 19)
        Me.chkRead.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(37, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 20)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "*Invoice No.:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReceiptno
        '
        Me.txtReceiptno.EnterMoveNextControl = True
        Me.txtReceiptno.Location = New System.Drawing.Point(129, 216)
        Me.txtReceiptno.Name = "txtReceiptno"
        Me.txtReceiptno.Properties.MaxLength = 32
        Me.txtReceiptno.Size = New System.Drawing.Size(219, 20)
        Me.txtReceiptno.TabIndex = 2
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSubmit.Enabled = False
        Me.cmdSubmit.Location = New System.Drawing.Point(408, 325)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(70, 25)
        Me.cmdSubmit.TabIndex = 6
        Me.cmdSubmit.Text = "&Submit"
        '
        'cmdBackFill
        '
        Me.cmdBackFill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBackFill.Location = New System.Drawing.Point(336, 325)
        Me.cmdBackFill.Name = "cmdBackFill"
        Me.cmdBackFill.Size = New System.Drawing.Size(70, 25)
        Me.cmdBackFill.TabIndex = 7
        Me.cmdBackFill.Text = "&Back"
        '
        'txtemailFill
        '
        Me.txtemailFill.EnterMoveNextControl = True
        Me.txtemailFill.Location = New System.Drawing.Point(129, 240)
        Me.txtemailFill.Name = "txtemailFill"
        Me.txtemailFill.Properties.MaxLength = 100
        Me.txtemailFill.Size = New System.Drawing.Size(328, 20)
        Me.txtemailFill.TabIndex = 3
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Options.UseTextOptions = True
        Me.LabelControl23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl23.Location = New System.Drawing.Point(85, 244)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(40, 16)
        Me.LabelControl23.TabIndex = 23
        Me.LabelControl23.Text = "* Email:"
        '
        'txtlastname
        '
        Me.txtlastname.EnterMoveNextControl = True
        Me.txtlastname.Location = New System.Drawing.Point(129, 192)
        Me.txtlastname.Name = "txtlastname"
        Me.txtlastname.Properties.MaxLength = 100
        Me.txtlastname.Size = New System.Drawing.Size(219, 20)
        Me.txtlastname.TabIndex = 1
        '
        'txtfirstname
        '
        Me.txtfirstname.EnterMoveNextControl = True
        Me.txtfirstname.Location = New System.Drawing.Point(129, 168)
        Me.txtfirstname.Name = "txtfirstname"
        Me.txtfirstname.Properties.MaxLength = 100
        Me.txtfirstname.Size = New System.Drawing.Size(219, 20)
        Me.txtfirstname.TabIndex = 0
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl14.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl14.Location = New System.Drawing.Point(53, 168)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(72, 18)
        Me.LabelControl14.TabIndex = 4
        Me.LabelControl14.Text = "* First Name:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.Location = New System.Drawing.Point(53, 192)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl15.TabIndex = 7
        Me.LabelControl15.Text = "* Last Name:"
        '
        'frmLicense
        '
        Me.AcceptButton = Me.cmdContinue
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(490, 359)
        Me.Controls.Add(Me.pnlTrial)
        Me.Controls.Add(Me.pnlSubmit)
        Me.Controls.Add(Me.pnlActivate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Recruit"
        CType(Me.rdSelection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTrial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTrial.ResumeLayout(False)
        CType(Me.pnlActivate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlActivate.ResumeLayout(False)
        CType(Me.txtRegKey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailAct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSubmit.ResumeLayout(False)
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceiptno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtemailFill.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlastname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtfirstname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
