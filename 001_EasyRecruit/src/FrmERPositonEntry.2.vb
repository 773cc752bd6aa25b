Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports EasyRecruitSystemOptions
Imports EasyRecruitDLL
Partial Public Class FrmERPositonEntry
    Inherits DevExpress.XtraEditors.XtraForm

End Class
