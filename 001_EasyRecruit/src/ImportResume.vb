' A DevExpress form for importing resumes declares its toolbar and popup-menu items, its hyperlink
' editors, its rich text box and its working fields here. The constructor stores an optional
' resume path, builds the controls, and then applies the security setup from MainModule. Dispose
' frees the designer's component container before the base form disposes itself.
Imports DevExpress
Imports DevExpress.XtraVerticalGrid
Imports System.Data.SqlClient
Imports FirebirdSql.Data.FirebirdClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Web.HttpUtility
Imports DevExpress.XtraPrinting

Partial Public Class ImportResume
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miCity As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents hlWeb As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents hlmail As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Set only from the constructor argument, so it holds an empty string when the caller passes
    ''' no path.
    ''' </summary>
    Private resumepath1 As String
    ''' <summary>
    ''' Created by its initializer, so the instance exists before the constructor body runs
    ''' InitializeComponent.
    ''' </summary>
    Friend WithEvents ProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar

    Dim blnmove As Boolean = False
    Const SearchContent As Short = 11
    ''' <summary>
    ''' VB gives each variable in this declaration its own new ArrayList, so the two keyword lists
    ''' never share an instance.
    ''' </summary>
    Dim SkillKeywords, EduKeywords As New ArrayList
    Dim RTFResumePath As String
    Dim ResumeImported As Short = 0
    Dim CurPos As Short = 0
    ''' <summary>
    ''' Declared with two dimensions but never allocated here, so it stays Nothing until it is
    ''' sized.
    ''' </summary>
    Dim Myarr(,) As Object
    Const GridColCount As Short = 22
    Const Saved As String = ""
    Const unSaved As String = ""

    Public Sub New(Optional ByVal tResumePath As String = "")
        ' The path is stored before InitializeComponent, so it is already set while the controls
        ' are being created.
        resumepath1 = tResumePath
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs after InitializeComponent so that the form passed in already has all its designer
        ' controls.
        MainModule.IntializeSecurity(Me, False, "")
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing when the designer added nothing that needs disposing, so
            ' this check avoids a null call.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the base form always does its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemHyperLinkEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemHyperLinkEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents miBrowse As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents popupName As DevExpress.XtraBars.PopupMenu
    Friend WithEvents miFName As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miLname As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popupAdd As DevExpress.XtraBars.PopupMenu
    Friend WithEvents miAdd1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtres As System.Windows.Forms.RichTextBox
    Friend WithEvents miAdd2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miAdd3 As DevExpress.XtraBars.BarButtonItem
End Class
