Partial Class frmPopUp
    Inherits DevExpress.XtraEditors.XtraForm

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grdPopup As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewPopup As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grbNew As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbQual As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblQual As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdGrbCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panBut As DevExpress.XtraEditors.PanelControl
    Friend WithEvents panGrid As DevExpress.XtraEditors.PanelControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panBut = New DevExpress.XtraEditors.PanelControl
        Me.cmdNew = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.panGrid = New DevExpress.XtraEditors.PanelControl
        Me.grdPopup = New DevExpress.XtraGrid.GridControl
        Me.viewPopup = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.grbNew = New DevExpress.XtraEditors.GroupControl
        Me.lblQual = New DevExpress.XtraEditors.LabelControl
        Me.cmbQual = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdGrbCancel = New DevExpress.XtraEditors.SimpleButton
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        CType(Me.panBut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panBut.SuspendLayout()
        CType(Me.panGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panGrid.SuspendLayout()
        CType(Me.grdPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grbNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNew.SuspendLayout()
        CType(Me.cmbQual.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panBut
        '
        Me.panBut.Controls.Add(Me.cmdNew)
        Me.panBut.Controls.Add(Me.cmdOK)
        Me.panBut.Controls.Add(Me.cmdCancel)
        Me.panBut.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBut.Location = New System.Drawing.Point(0, 320)
        Me.panBut.Name = "panBut"
        Me.panBut.Size = New System.Drawing.Size(289, 40)
        Me.panBut.TabIndex = 1
        Me.panBut.Text = "PanelControl1"
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(8, 8)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(65, 25)
        Me.cmdNew.TabIndex = 2
        Me.cmdNew.Text = "&Add"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(145, 8)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(65, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(217, 8)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        '
        'panGrid
        '
        Me.panGrid.Controls.Add(Me.grdPopup)
        Me.panGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panGrid.Location = New System.Drawing.Point(0, 0)
        Me.panGrid.Name = "panGrid"
        Me.panGrid.Size = New System.Drawing.Size(289, 320)
        Me.panGrid.TabIndex = 0
        Me.panGrid.Text = "PanelControl2"
        '
        'grdPopup
        '
        Me.grdPopup.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'grdPopup.EmbeddedNavigator
        '
        Me.grdPopup.EmbeddedNavigator.Name = ""
        Me.grdPopup.Location = New System.Drawing.Point(2, 2)
        Me.grdPopup.MainView = Me.viewPopup
        Me.grdPopup.Name = "grdPopup"
        Me.grdPopup.Size = New System.Drawing.Size(285, 316)
        Me.grdPopup.TabIndex = 0
        Me.grdPopup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPopup})
        '
        'viewPopup
        '
        Me.viewPopup.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewPopup.GridControl = Me.grdPopup
        Me.viewPopup.Name = "viewPopup"
        Me.viewPopup.OptionsBehavior.Editable = False
        Me.viewPopup.OptionsMenu.EnableColumnMenu = False
        Me.viewPopup.OptionsMenu.EnableFooterMenu = False
        Me.viewPopup.OptionsMenu.EnableGroupPanelMenu = False
        Me.viewPopup.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.viewPopup.OptionsView.ShowGroupPanel = False
        Me.viewPopup.OptionsView.ShowIndicator = False
        '
        'grbNew
        '
        Me.grbNew.Controls.Add(Me.lblQual)
        Me.grbNew.Controls.Add(Me.cmbQual)
        Me.grbNew.Controls.Add(Me.cmdSave)
        Me.grbNew.Controls.Add(Me.cmdGrbCancel)
        Me.grbNew.Controls.Add(Me.txtName)
        Me.grbNew.Location = New System.Drawing.Point(0, 80)
        Me.grbNew.Name = "grbNew"
        Me.grbNew.Size = New System.Drawing.Size(282, 104)
        Me.grbNew.TabIndex = 0
        Me.grbNew.Text = "GroupControl1"
        '
        'lblQual
        '
        Me.lblQual.Location = New System.Drawing.Point(6, 52)
        Me.lblQual.Name = "lblQual"
        Me.lblQual.Size = New System.Drawing.Size(92, 14)
        Me.lblQual.TabIndex = 5
        Me.lblQual.Text = "Qualification Level"
        '
        'cmbQual
        '
        Me.cmbQual.EnterMoveNextControl = True
        Me.cmbQual.Location = New System.Drawing.Point(100, 48)
        Me.cmbQual.Name = "cmbQual"
        Me.cmbQual.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbQual.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbQual.Size = New System.Drawing.Size(180, 20)
        Me.cmbQual.TabIndex = 1
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(146, 72)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(65, 25)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Save"
        '
        'cmdGrbCancel
        '
        Me.cmdGrbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrbCancel.Location = New System.Drawing.Point(215, 72)
        Me.cmdGrbCancel.Name = "cmdGrbCancel"
        Me.cmdGrbCancel.Size = New System.Drawing.Size(65, 25)
        Me.cmdGrbCancel.TabIndex = 3
        Me.cmdGrbCancel.Text = "Cancel"
        '
        'txtName
        '
        Me.txtName.EnterMoveNextControl = True
        Me.txtName.Location = New System.Drawing.Point(2, 24)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.MaxLength = 70
        Me.txtName.Size = New System.Drawing.Size(277, 20)
        Me.txtName.TabIndex = 0
        '
        'frmPopUp
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(289, 360)
        Me.ControlBox = False
        Me.Controls.Add(Me.grbNew)
        Me.Controls.Add(Me.panGrid)
        Me.Controls.Add(Me.panBut)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmPopUp"
        Me.ShowInTaskbar = False
        CType(Me.panBut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panBut.ResumeLayout(False)
        CType(Me.panGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panGrid.ResumeLayout(False)
        CType(Me.grdPopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grbNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNew.ResumeLayout(False)
        CType(Me.cmbQual.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
