Partial Class frmPref
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents TreeList1 As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TreeListColumn1 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmdOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents txtFromEmailAdd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFromEmailName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPop3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSmtp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEmailPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Chk_Leave As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdTestCon As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbTheme As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkRemPass As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbDate As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblCursymbol As System.Windows.Forms.Label
    Friend WithEvents lblSymbol As System.Windows.Forms.Label
    Friend WithEvents txtPwd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUserNm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlServer As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtTitle2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitle1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rdHeader As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents picFix As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents picCustom As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents popupImg As DevExpress.XtraBars.PopupMenu
    Friend WithEvents miClear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents pnlCustom As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnlFix As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtyrname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents miChange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlReport As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkSalesTax As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRighClick As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSalesTax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkServicecharge As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents pnlGeneral As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlUser As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlContainer As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents pnlBackup As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtServiceCharge As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkEduCess As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtEduCess As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbLabel As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkDefaultPort As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtSmtpPort As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdBackup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPop3Port As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkSmartHost As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtdnsServer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents picTranR As System.Windows.Forms.PictureBox
    Friend WithEvents pnlRestore As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtRestore As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents cmdRestore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlInvoice As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtBackupLoc As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtBackupNm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents picTran As System.Windows.Forms.PictureBox
End Class
