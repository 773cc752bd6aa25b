' Partial XtraForm that holds the candidate and interview-schedule grid views, position and
' company text boxes, action buttons and a popup menu of move items. The second constructor stores
' the given request code and integer before building the controls, then passes both grid views to
' GridPropery. The parameterless constructor only builds the controls, so ReqCode and IntDec stay
' at zero. Dispose releases the designer component container.
Partial Public Class frmIntSchld
    Inherits DevExpress.XtraEditors.XtraForm

    Dim ReqCode, Clcode As Double
    ''' <summary>
    ''' With As New and two names, each of ds and ds1 gets its own new DataSet instance, so they
    ''' never share data.
    ''' </summary>
    Private ds, ds1 As New DataSet
    Dim FromStatus As Integer
    Dim IntDec As Integer
    Dim str As String
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' ReqCode and IntDec are set before InitializeComponent, so both values are already in place
    ''' by the time the grids are set up below.
    ''' </summary>
    Public Sub New(ByVal rqCode As Double, ByVal InDe As Integer)
        ReqCode = rqCode
        IntDec = InDe
        InitializeComponent()
        ' GridPropery must come after InitializeComponent, because gvCandidate and gvInterviewSch
        ' are created there and are Nothing until then.
        GridPropery(gvCandidate)
        GridPropery(gvInterviewSch)
    End Sub

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit Dispose (disposing True), not on
        ' the finalizer path.
        If disposing Then
            ' The check covers the case where components was never created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form's cleanup runs on both the disposing and the finalizer path.
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents grdCandidate As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCandidate As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChlSelectall As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtFilledPos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNoOfPos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPosTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCompanyName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grdInterviewSch As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvInterviewSch As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PersistentRepository1 As DevExpress.XtraEditors.Repository.PersistentRepository
    Friend WithEvents ResImage As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents ResCheck As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents Rescheck1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tbInformation As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbIntSchedule As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txt_ContPer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdMoveto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents grdDetails As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents movebar1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents movebar11 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents movebar61 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents movebar2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents movebar21 As DevExpress.XtraBars.BarButtonItem
#End Region
End Class
