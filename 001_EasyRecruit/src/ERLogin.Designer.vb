<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ERLogin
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
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkRemPass As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents HyperLinkEdit1 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents txtRePass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNewPass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtoldPwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlChangePwd As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ERLogin))
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton
        Me.chkRemPass = New DevExpress.XtraEditors.CheckEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.HyperLinkEdit1 = New DevExpress.XtraEditors.HyperLinkEdit
        Me.pnlChangePwd = New DevExpress.XtraEditors.PanelControl
        Me.txtoldPwd = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRePass = New DevExpress.XtraEditors.TextEdit
        Me.txtNewPass = New DevExpress.XtraEditors.TextEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlChangePwd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlChangePwd.SuspendLayout()
        CType(Me.txtoldPwd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRePass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(177, 59)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.MaxLength = 25
        Me.TextEdit2.Properties.PasswordChar = "*"c
        Me.TextEdit2.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit2.TabIndex = 1
        '
        'TextEdit1
        '
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(177, 35)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(100, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "User Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(108, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 20)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Password:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(266, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 25)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(194, 8)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(64, 25)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        '
        'chkRemPass
        '
        Me.chkRemPass.Location = New System.Drawing.Point(94, 91)
        Me.chkRemPass.Name = "chkRemPass"
        Me.chkRemPass.Properties.Caption = "Remember user name and password"
        Me.chkRemPass.Size = New System.Drawing.Size(200, 19)
        Me.chkRemPass.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(27, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 56)
        Me.Label4.TabIndex = 12
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.HyperLinkEdit1)
        Me.PanelControl1.Controls.Add(Me.cmdOK)
        Me.PanelControl1.Controls.Add(Me.cmdCancel)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 127)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(338, 40)
        Me.PanelControl1.TabIndex = 4
        Me.PanelControl1.Text = "PanelControl1"
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.EditValue = "Change Password"
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(16, 11)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.HyperLinkEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.HyperLinkEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(96, 18)
        Me.HyperLinkEdit1.TabIndex = 20
        Me.HyperLinkEdit1.ToolTip = "Ctrl+Enter"
        '
        'pnlChangePwd
        '
        Me.pnlChangePwd.Controls.Add(Me.txtoldPwd)
        Me.pnlChangePwd.Controls.Add(Me.Label1)
        Me.pnlChangePwd.Controls.Add(Me.txtRePass)
        Me.pnlChangePwd.Controls.Add(Me.txtNewPass)
        Me.pnlChangePwd.Controls.Add(Me.Label10)
        Me.pnlChangePwd.Controls.Add(Me.Label9)
        Me.pnlChangePwd.Controls.Add(Me.Label4)
        Me.pnlChangePwd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlChangePwd.Location = New System.Drawing.Point(0, 0)
        Me.pnlChangePwd.Name = "pnlChangePwd"
        Me.pnlChangePwd.Size = New System.Drawing.Size(338, 167)
        Me.pnlChangePwd.TabIndex = 23
        Me.pnlChangePwd.Text = "PanelControl2"
        Me.pnlChangePwd.Visible = False
        '
        'txtoldPwd
        '
        Me.txtoldPwd.Location = New System.Drawing.Point(201, 29)
        Me.txtoldPwd.Name = "txtoldPwd"
        Me.txtoldPwd.Properties.MaxLength = 25
        Me.txtoldPwd.Properties.PasswordChar = "*"c
        Me.txtoldPwd.Size = New System.Drawing.Size(110, 20)
        Me.txtoldPwd.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(95, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "*Old Password:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRePass
        '
        Me.txtRePass.Location = New System.Drawing.Point(201, 77)
        Me.txtRePass.Name = "txtRePass"
        Me.txtRePass.Properties.MaxLength = 25
        Me.txtRePass.Properties.PasswordChar = "*"c
        Me.txtRePass.Size = New System.Drawing.Size(110, 20)
        Me.txtRePass.TabIndex = 8
        '
        'txtNewPass
        '
        Me.txtNewPass.Location = New System.Drawing.Point(201, 53)
        Me.txtNewPass.Name = "txtNewPass"
        Me.txtNewPass.Properties.MaxLength = 25
        Me.txtNewPass.Properties.PasswordChar = "*"c
        Me.txtNewPass.Size = New System.Drawing.Size(110, 20)
        Me.txtNewPass.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(90, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 20)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "*Confirm Password:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(95, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "*New Password:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlMain
        '
        Me.pnlMain.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Appearance.Options.UseBackColor = True
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.chkRemPass)
        Me.pnlMain.Controls.Add(Me.TextEdit2)
        Me.pnlMain.Controls.Add(Me.TextEdit1)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(338, 167)
        Me.pnlMain.TabIndex = 0
        Me.pnlMain.Text = "PanelControl2"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(27, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 56)
        Me.Label5.TabIndex = 25
        '
        'ERLogin
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(338, 167)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlChangePwd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ERLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easy Recruit Login..."
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlChangePwd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlChangePwd.ResumeLayout(False)
        CType(Me.txtoldPwd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRePass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
