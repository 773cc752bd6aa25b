Partial Class TablePropertyForm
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

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numericTableWidth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents numericBorderSize As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents listTextAlignment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents radioWidth As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents numericRows As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents numericColumns As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents numericCellPadding As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents numericCellSpacing As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents bInsert As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numericBorderColor As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents numericBackgroundColor As DevExpress.XtraEditors.ColorEdit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.numericBackgroundColor = New DevExpress.XtraEditors.ColorEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.numericBorderColor = New DevExpress.XtraEditors.ColorEdit
        Me.numericBorderSize = New DevExpress.XtraEditors.SpinEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.radioWidth = New DevExpress.XtraEditors.RadioGroup
        Me.numericTableWidth = New DevExpress.XtraEditors.SpinEdit
        Me.listTextAlignment = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.numericCellPadding = New DevExpress.XtraEditors.SpinEdit
        Me.numericCellSpacing = New DevExpress.XtraEditors.SpinEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.numericRows = New DevExpress.XtraEditors.SpinEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.numericColumns = New DevExpress.XtraEditors.SpinEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.bInsert = New DevExpress.XtraEditors.SimpleButton
        Me.bCancel = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.numericBackgroundColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.numericBorderColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericBorderSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericTableWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listTextAlignment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericCellPadding.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericCellSpacing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericRows.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numericColumns.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.numericBackgroundColor)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 244)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(320, 52)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Background"
        '
        'numericBackgroundColor
        '
        Me.numericBackgroundColor.EditValue = System.Drawing.Color.Empty
        Me.numericBackgroundColor.Location = New System.Drawing.Point(42, 26)
        Me.numericBackgroundColor.Name = "numericBackgroundColor"
        Me.numericBackgroundColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.numericBackgroundColor.Size = New System.Drawing.Size(102, 20)
        Me.numericBackgroundColor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Color:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.numericBorderColor)
        Me.GroupControl2.Controls.Add(Me.numericBorderSize)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Location = New System.Drawing.Point(6, 164)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(320, 74)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Borders"
        '
        'numericBorderColor
        '
        Me.numericBorderColor.EditValue = System.Drawing.Color.Empty
        Me.numericBorderColor.Location = New System.Drawing.Point(42, 48)
        Me.numericBorderColor.Name = "numericBorderColor"
        Me.numericBorderColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.numericBorderColor.Size = New System.Drawing.Size(102, 20)
        Me.numericBorderColor.TabIndex = 3
        '
        'numericBorderSize
        '
        Me.numericBorderSize.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numericBorderSize.Location = New System.Drawing.Point(42, 24)
        Me.numericBorderSize.Name = "numericBorderSize"
        Me.numericBorderSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.numericBorderSize.Properties.Mask.EditMask = "d"
        Me.numericBorderSize.Size = New System.Drawing.Size(72, 20)
        Me.numericBorderSize.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Size:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 20)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Color:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'radioWidth
        '
        Me.radioWidth.EditValue = 0
        Me.radioWidth.Enabled = False
        Me.radioWidth.Location = New System.Drawing.Point(236, 44)
        Me.radioWidth.Name = "radioWidth"
        Me.radioWidth.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radioWidth.Properties.Appearance.Options.UseBackColor = True
        Me.radioWidth.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.radioWidth.Properties.Columns = 1
        Me.radioWidth.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Percent"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Pixels")})
        Me.radioWidth.Size = New System.Drawing.Size(74, 42)
        Me.radioWidth.TabIndex = 8
        '
        'numericTableWidth
        '
        Me.numericTableWidth.EditValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numericTableWidth.Enabled = False
        Me.numericTableWidth.Location = New System.Drawing.Point(172, 48)
        Me.numericTableWidth.Name = "numericTableWidth"
        Me.numericTableWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.numericTableWidth.Properties.Mask.EditMask = "d"
        Me.numericTableWidth.Size = New System.Drawing.Size(62, 20)
        Me.numericTableWidth.TabIndex = 7
        '
        'listTextAlignment
        '
        Me.listTextAlignment.EditValue = "Default"
        Me.listTextAlignment.Location = New System.Drawing.Point(74, 24)
        Me.listTextAlignment.Name = "listTextAlignment"
        Me.listTextAlignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.listTextAlignment.Properties.Items.AddRange(New Object() {"Default", "Left", "Center", "Right"})
        Me.listTextAlignment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.listTextAlignment.Size = New System.Drawing.Size(72, 20)
        Me.listTextAlignment.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Alignment:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.CheckEdit1)
        Me.GroupControl3.Controls.Add(Me.listTextAlignment)
        Me.GroupControl3.Controls.Add(Me.numericCellPadding)
        Me.GroupControl3.Controls.Add(Me.numericCellSpacing)
        Me.GroupControl3.Controls.Add(Me.Label9)
        Me.GroupControl3.Controls.Add(Me.Label10)
        Me.GroupControl3.Controls.Add(Me.Label5)
        Me.GroupControl3.Controls.Add(Me.numericTableWidth)
        Me.GroupControl3.Controls.Add(Me.radioWidth)
        Me.GroupControl3.Location = New System.Drawing.Point(6, 60)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(320, 98)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "Layout"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(172, 24)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Specify width:"
        Me.CheckEdit1.Size = New System.Drawing.Size(110, 19)
        Me.CheckEdit1.TabIndex = 6
        '
        'numericCellPadding
        '
        Me.numericCellPadding.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numericCellPadding.Location = New System.Drawing.Point(74, 48)
        Me.numericCellPadding.Name = "numericCellPadding"
        Me.numericCellPadding.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.numericCellPadding.Properties.Mask.EditMask = "d"
        Me.numericCellPadding.Size = New System.Drawing.Size(72, 20)
        Me.numericCellPadding.TabIndex = 3
        '
        'numericCellSpacing
        '
        Me.numericCellSpacing.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numericCellSpacing.Location = New System.Drawing.Point(74, 72)
        Me.numericCellSpacing.Name = "numericCellSpacing"
        Me.numericCellSpacing.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.numericCellSpacing.Properties.Mask.EditMask = "d"
        Me.numericCellSpacing.Size = New System.Drawing.Size(72, 20)
        Me.numericCellSpacing.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Cell Padding:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 20)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Cell Spacing:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numericRows
        '
        Me.numericRows.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numericRows.Location = New System.Drawing.Point(92, 22)
        Me.numericRows.Name = "numericRows"
        Me.numericRows.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.numericRows.Properties.Mask.EditMask = "d"
        Me.numericRows.Size = New System.Drawing.Size(56, 20)
        Me.numericRows.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Number of rows:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numericColumns
        '
        Me.numericColumns.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numericColumns.Location = New System.Drawing.Point(258, 22)
        Me.numericColumns.Name = "numericColumns"
        Me.numericColumns.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.numericColumns.Properties.Mask.EditMask = "d"
        Me.numericColumns.Size = New System.Drawing.Size(56, 20)
        Me.numericColumns.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(156, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 20)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Number of columns:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bInsert
        '
        Me.bInsert.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bInsert.Location = New System.Drawing.Point(192, 302)
        Me.bInsert.Name = "bInsert"
        Me.bInsert.Size = New System.Drawing.Size(64, 24)
        Me.bInsert.TabIndex = 4
        Me.bInsert.Text = "&Insert"
        '
        'bCancel
        '
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(262, 302)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(64, 24)
        Me.bCancel.TabIndex = 5
        Me.bCancel.Text = "&Cancel"
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.numericRows)
        Me.GroupControl4.Controls.Add(Me.Label6)
        Me.GroupControl4.Controls.Add(Me.numericColumns)
        Me.GroupControl4.Controls.Add(Me.Label8)
        Me.GroupControl4.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(320, 48)
        Me.GroupControl4.TabIndex = 0
        Me.GroupControl4.Text = "Size"
        '
        'TablePropertyForm
        '
        Me.AcceptButton = Me.bInsert
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(334, 334)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.bInsert)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.bCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TablePropertyForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Table Property"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.numericBackgroundColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.numericBorderColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericBorderSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericTableWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listTextAlignment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericCellPadding.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericCellSpacing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericRows.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numericColumns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
