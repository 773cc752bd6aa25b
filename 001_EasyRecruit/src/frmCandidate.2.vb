Partial Public Class frmCandidate
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Windows Form Designer generated code "

#End Region

End Class
