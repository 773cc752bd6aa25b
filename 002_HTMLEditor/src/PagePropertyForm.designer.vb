<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PagePropertyForm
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents numericBorderColor As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bInsert As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bCancel As DevExpress.XtraEditors.SimpleButton
    Public WithEvents ntop As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents nLeft As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents nright As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents nBottom As DevExpress.XtraEditors.SpinEdit

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.numericBorderColor = New DevExpress.XtraEditors.ColorEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.ntop = New DevExpress.XtraEditors.SpinEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.nLeft = New DevExpress.XtraEditors.SpinEdit
        Me.nright = New DevExpress.XtraEditors.SpinEdit
        Me.nBottom = New DevExpress.XtraEditors.SpinEdit
        Me.bInsert = New DevExpress.XtraEditors.SimpleButton
        Me.bCancel = New DevExpress.XtraEditors.SimpleButton
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.numericBorderColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.ntop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nLeft.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nright.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nBottom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.numericBorderColor)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Location = New System.Drawing.Point(8, 8)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(216, 56)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Colors"
        '
        'numericBorderColor
        '
        Me.numericBorderColor.EditValue = System.Drawing.Color.Empty
        Me.numericBorderColor.EnterMoveNextControl = True
        Me.numericBorderColor.Location = New System.Drawing.Point(104, 25)
        Me.numericBorderColor.Name = "numericBorderColor"
        Me.numericBorderColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.numericBorderColor.Size = New System.Drawing.Size(102, 20)
        Me.numericBorderColor.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Background Color:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.ntop)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl2.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.nLeft)
        Me.GroupControl2.Controls.Add(Me.nright)
        Me.GroupControl2.Controls.Add(Me.nBottom)
        Me.GroupControl2.Location = New System.Drawing.Point(8, 72)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(216, 80)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Margins"
        '
        'ntop
        '
        Me.ntop.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ntop.EnterMoveNextControl = True
        Me.ntop.Location = New System.Drawing.Point(56, 26)
        Me.ntop.Name = "ntop"
        Me.ntop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.ntop.Properties.Mask.EditMask = "d"
        Me.ntop.Size = New System.Drawing.Size(48, 20)
        Me.ntop.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Top:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(112, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Left:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Right:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(112, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Bottom:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nLeft
        '
        Me.nLeft.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nLeft.EnterMoveNextControl = True
        Me.nLeft.Location = New System.Drawing.Point(160, 26)
        Me.nLeft.Name = "nLeft"
        Me.nLeft.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.nLeft.Properties.Mask.EditMask = "d"
        Me.nLeft.Size = New System.Drawing.Size(48, 20)
        Me.nLeft.TabIndex = 3
        '
        'nright
        '
        Me.nright.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nright.EnterMoveNextControl = True
        Me.nright.Location = New System.Drawing.Point(56, 50)
        Me.nright.Name = "nright"
        Me.nright.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.nright.Properties.Mask.EditMask = "d"
        Me.nright.Size = New System.Drawing.Size(48, 20)
        Me.nright.TabIndex = 5
        '
        'nBottom
        '
        Me.nBottom.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nBottom.EnterMoveNextControl = True
        Me.nBottom.Location = New System.Drawing.Point(160, 50)
        Me.nBottom.Name = "nBottom"
        Me.nBottom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.nBottom.Properties.Mask.EditMask = "d"
        Me.nBottom.Size = New System.Drawing.Size(48, 20)
        Me.nBottom.TabIndex = 7
        '
        'bInsert
        '
        Me.bInsert.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bInsert.Location = New System.Drawing.Point(88, 160)
        Me.bInsert.Name = "bInsert"
        Me.bInsert.Size = New System.Drawing.Size(64, 24)
        Me.bInsert.TabIndex = 2
        Me.bInsert.Text = "&OK"
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(160, 160)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(64, 24)
        Me.bCancel.TabIndex = 3
        Me.bCancel.Text = "&Cancel"
        '
        'PagePropertyForm
        '
        Me.AcceptButton = Me.bInsert
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(234, 194)
        Me.Controls.Add(Me.bInsert)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PagePropertyForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Page Property"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.numericBorderColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.ntop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nLeft.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nright.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nBottom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
