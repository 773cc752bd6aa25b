' DevExpress form whose constructor builds its designer controls and whose Dispose frees their
' container, keeping integer codes, a name and a DataSet as form state.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class FrmERPositonEntry
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    Dim Rqpcode As Integer
    Dim ClCode As Integer
    Dim ds As New DataSet()
    Dim MasterCode As Integer
    Dim MasterName As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
