' Holds the fields, constructor and disposal for a resume entry user control that works in either
' an add or an edit mode. The constructor stores the resume path and candidate code, picks the
' mode from that code, enables or disables the registration date and status editors to match, and
' styles the education and experience grids. Dispose releases the components container before the
' base control.
Imports LumiSoft.Net.Mime
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Partial Public Class frmExtractResume
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents cmbPrefix As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbGender As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents dtpDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbMaritalStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtAdd3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAdd2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAdd1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lstWorkType As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents txtHphone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtResumePath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtPin1 As DevExpress.XtraEditors.TextEdit

    Private components As System.ComponentModel.IContainer

    Private ResumePath As String = ""
    Private blnmove As Boolean = False
    ''' <summary>
    ''' Zero means no candidate, which puts the control in Add mode.
    ''' </summary>
    Private TCandCode As Double
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds either "Edit" or "Add", and is set only by the constructor.
    ''' </summary>
    Dim Mode As String
    Dim EditResumePath As String
    Dim RTFResumePath As String
    Dim EditOpen As Boolean

    Sub New(ByVal tResumePath As String, Optional ByVal cCode As Double = 0)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs after InitializeComponent, so the controls already exist when Me is passed in.
        IntializeSecurity(Me, False, "")

        TCandCode = cCode
        ResumePath = tResumePath
        ' For example, New(path, 15) gives Mode "Edit" with the registration date locked and the
        ' status editor enabled. New(path) gives "Add" with the status editor disabled.
        If cCode <> 0 Then
            Mode = "Edit"
            dtpRegDate.Enabled = False
            cmbStatus.Enabled = True

        Else
            Mode = "Add"
            ' Only Add mode clears this path, so in Edit mode it stays Nothing.
            EditResumePath = ""
            cmbStatus.Enabled = False
        End If
        ' Both grid views get the same colours and properties in either mode.
        SetGridColors(viewEducation)
        SetGridColors(viewExperience)
        GridPropery(viewEducation)
        GridPropery(viewExperience)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed children are released only on an explicit dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
