Partial Class frmIntSchld
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents movebar62 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents movebar7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents movebar64 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents movebar3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents movebar31 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents movebar63 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents movebar71 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PnlInt As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PnlDec As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PIntRG1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdSwitch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PDecRG2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PDecRG1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PIntRG2 As DevExpress.XtraEditors.RadioGroup
End Class
