Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmPref
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

#End Region
End Class
