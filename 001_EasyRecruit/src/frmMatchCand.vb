Imports DevExpress.XtraEditors.Controls
Imports System.Math

Partial Public Class frmMatchCand
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Objects "
#End Region

End Class
