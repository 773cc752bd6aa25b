<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmERInvoice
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmERInvoice))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.grdPosition = New DevExpress.XtraGrid.GridControl
        Me.viewPosition = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.chk = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkPos = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.grdCandidate = New DevExpress.XtraGrid.GridControl
        Me.viewCandidate = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.chk1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.txtTotal = New DevExpress.XtraEditors.TextEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblEdu = New System.Windows.Forms.Label
        Me.lblSerTax = New System.Windows.Forms.Label
        Me.lblTax = New System.Windows.Forms.Label
        Me.chkCand = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCLName = New DevExpress.XtraEditors.TextEdit
        Me.dtpInvoice = New DevExpress.XtraEditors.DateEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtInvoiceNo = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.grdPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.chkPos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.grdCandidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewCandidate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtCLName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInvoice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.SplitContainerControl1)
        Me.PanelControl1.Controls.Add(Me.PanelControl3)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(848, 526)
        Me.PanelControl1.TabIndex = 30
        Me.PanelControl1.Text = "PanelControl1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(2, 64)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Text = "SplitContainerControl1_Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel2.Text = "SplitContainerControl1_Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(844, 428)
        Me.SplitContainerControl1.SplitterPosition = 224
        Me.SplitContainerControl1.TabIndex = 41
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.grdPosition)
        Me.GroupControl1.Controls.Add(Me.PanelControl5)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(220, 424)
        Me.GroupControl1.TabIndex = 32
        Me.GroupControl1.Text = "Vacancies"
        '
        'grdPosition
        '
        Me.grdPosition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPosition.EmbeddedNavigator.Name = ""
        Me.grdPosition.Location = New System.Drawing.Point(2, 20)
        Me.grdPosition.MainView = Me.viewPosition
        Me.grdPosition.Name = "grdPosition"
        Me.grdPosition.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.chk})
        Me.grdPosition.Size = New System.Drawing.Size(216, 370)
        Me.grdPosition.TabIndex = 1
        Me.grdPosition.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPosition})
        '
        'viewPosition
        '
        Me.viewPosition.GridControl = Me.grdPosition
        Me.viewPosition.Name = "viewPosition"
        Me.viewPosition.OptionsBehavior.Editable = False
        Me.viewPosition.OptionsDetail.EnableMasterViewMode = False
        Me.viewPosition.OptionsView.ShowGroupPanel = False
        Me.viewPosition.OptionsView.ShowIndicator = False
        '
        'chk
        '
        Me.chk.AutoHeight = False
        Me.chk.Name = "chk"
        Me.chk.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chk.ValueChecked = 1
        Me.chk.ValueUnchecked = 0
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.Label5)
        Me.PanelControl5.Controls.Add(Me.Label6)
        Me.PanelControl5.Controls.Add(Me.Label7)
        Me.PanelControl5.Controls.Add(Me.chkPos)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl5.Location = New System.Drawing.Point(2, 390)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(216, 32)
        Me.PanelControl5.TabIndex = 3
        Me.PanelControl5.Text = "PanelControl5"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(44, -18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(174, 19)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Education Cess  @ 0 %"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(44, -42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(174, 26)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Service Tax @ 0 %"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(44, -66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 26)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Sales Tax @ 0 %"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPos
        '
        Me.chkPos.Location = New System.Drawing.Point(3, 6)
        Me.chkPos.Name = "chkPos"
        Me.chkPos.Properties.Caption = "Select All"
        Me.chkPos.Size = New System.Drawing.Size(85, 19)
        Me.chkPos.TabIndex = 3
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.grdCandidate)
        Me.GroupControl2.Controls.Add(Me.PanelControl4)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(610, 424)
        Me.GroupControl2.TabIndex = 33
        Me.GroupControl2.Text = "Candidate"
        '
        'grdCandidate
        '
        Me.grdCandidate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCandidate.EmbeddedNavigator.Name = ""
        Me.grdCandidate.Location = New System.Drawing.Point(2, 20)
        Me.grdCandidate.MainView = Me.viewCandidate
        Me.grdCandidate.Name = "grdCandidate"
        Me.grdCandidate.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.chk1})
        Me.grdCandidate.Size = New System.Drawing.Size(606, 370)
        Me.grdCandidate.TabIndex = 1
        Me.grdCandidate.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewCandidate})
        '
        'viewCandidate
        '
        Me.viewCandidate.GridControl = Me.grdCandidate
        Me.viewCandidate.Name = "viewCandidate"
        Me.viewCandidate.OptionsBehavior.Editable = False
        Me.viewCandidate.OptionsDetail.EnableMasterViewMode = False
        Me.viewCandidate.OptionsView.ShowGroupPanel = False
        Me.viewCandidate.OptionsView.ShowIndicator = False
        '
        'chk1
        '
        Me.chk1.AutoHeight = False
        Me.chk1.Name = "chk1"
        Me.chk1.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chk1.ValueChecked = 1
        Me.chk1.ValueUnchecked = 0
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.txtTotal)
        Me.PanelControl4.Controls.Add(Me.Label3)
        Me.PanelControl4.Controls.Add(Me.lblEdu)
        Me.PanelControl4.Controls.Add(Me.lblSerTax)
        Me.PanelControl4.Controls.Add(Me.lblTax)
        Me.PanelControl4.Controls.Add(Me.chkCand)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(2, 390)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(606, 32)
        Me.PanelControl4.TabIndex = 2
        Me.PanelControl4.Text = "PanelControl4"
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.Location = New System.Drawing.Point(477, 6)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Properties.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(122, 20)
        Me.txtTotal.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(376, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 19)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Total Charges:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEdu
        '
        Me.lblEdu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEdu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEdu.Location = New System.Drawing.Point(434, -18)
        Me.lblEdu.Name = "lblEdu"
        Me.lblEdu.Size = New System.Drawing.Size(174, 19)
        Me.lblEdu.TabIndex = 2
        Me.lblEdu.Text = "Education Cess  @ 0 %"
        Me.lblEdu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSerTax
        '
        Me.lblSerTax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSerTax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSerTax.Location = New System.Drawing.Point(434, -42)
        Me.lblSerTax.Name = "lblSerTax"
        Me.lblSerTax.Size = New System.Drawing.Size(174, 26)
        Me.lblSerTax.TabIndex = 1
        Me.lblSerTax.Text = "Service Tax @ 0 %"
        Me.lblSerTax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTax
        '
        Me.lblTax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTax.Location = New System.Drawing.Point(434, -66)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(174, 26)
        Me.lblTax.TabIndex = 0
        Me.lblTax.Text = "Sales Tax @ 0 %"
        Me.lblTax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCand
        '
        Me.chkCand.Location = New System.Drawing.Point(4, 8)
        Me.chkCand.Name = "chkCand"
        Me.chkCand.Properties.Caption = "Select All"
        Me.chkCand.Size = New System.Drawing.Size(92, 19)
        Me.chkCand.TabIndex = 3
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.Label1)
        Me.PanelControl3.Controls.Add(Me.Label2)
        Me.PanelControl3.Controls.Add(Me.txtCLName)
        Me.PanelControl3.Controls.Add(Me.dtpInvoice)
        Me.PanelControl3.Controls.Add(Me.Label13)
        Me.PanelControl3.Controls.Add(Me.txtInvoiceNo)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(844, 62)
        Me.PanelControl3.TabIndex = 42
        Me.PanelControl3.Text = "PanelControl3"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Invoice No:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "* Client:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCLName
        '
        Me.txtCLName.Enabled = False
        Me.txtCLName.Location = New System.Drawing.Point(88, 33)
        Me.txtCLName.Name = "txtCLName"
        Me.txtCLName.Properties.ReadOnly = True
        Me.txtCLName.Size = New System.Drawing.Size(352, 20)
        Me.txtCLName.TabIndex = 39
        '
        'dtpInvoice
        '
        Me.dtpInvoice.EditValue = Nothing
        Me.dtpInvoice.Location = New System.Drawing.Point(344, 9)
        Me.dtpInvoice.Name = "dtpInvoice"
        Me.dtpInvoice.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.dtpInvoice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpInvoice.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpInvoice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpInvoice.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpInvoice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpInvoice.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpInvoice.Size = New System.Drawing.Size(93, 20)
        Me.dtpInvoice.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(264, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 20)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Invoice Date:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.Enabled = False
        Me.txtInvoiceNo.Location = New System.Drawing.Point(88, 9)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Properties.ReadOnly = True
        Me.txtInvoiceNo.Size = New System.Drawing.Size(176, 20)
        Me.txtInvoiceNo.TabIndex = 29
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.cmdClose)
        Me.PanelControl2.Controls.Add(Me.cmdSave)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(2, 492)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(844, 32)
        Me.PanelControl2.TabIndex = 40
        Me.PanelControl2.Text = "PanelControl2"
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(763, 4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(683, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "&Save"
        '
        'frmERInvoice
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(848, 526)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmERInvoice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.grdPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.chkPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.grdCandidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewCandidate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.txtCLName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInvoice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtpInvoice As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtInvoiceNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grdPosition As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewPosition As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdCandidate As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewCandidate As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtCLName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chk As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents lblSerTax As System.Windows.Forms.Label
    Friend WithEvents lblEdu As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chk1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents chkCand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkPos As DevExpress.XtraEditors.CheckEdit
End Class
