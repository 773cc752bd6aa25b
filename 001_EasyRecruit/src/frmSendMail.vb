' Declares the controls and shared private state of a DevExpress user control built around email:
' grid controls with their grid views, a navigation bar, tab controls, text editors named for To,
' Cc and Bcc, an HTML editor, and Send and Exit buttons. The constructor runs InitializeComponent,
' which is where the control fields get their instances. Because every control field is declared
' WithEvents, any Handles clause in the class is attached when that assignment happens. The
' private fields below hold mail server settings, datasets and hashtables that the class's other
' members read and write.
Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl
    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these controls, not just this class.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' barManagerOutbox and BarEmailManager1 are two separate fields of the same BarEmailManager
    ''' type, so each can hold its own instance.
    ''' </summary>
    Friend WithEvents barManagerOutbox As EasyRecruit.BarEmailManager
    Friend WithEvents HtmlEditor1 As TelteVex.HTMLEditor
    Friend WithEvents navBarItem6 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navBarItem4 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents navBarItem3 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navBarItem2 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navBarItem1 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents navBarControl1 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents cmdExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarEmailManager1 As EasyRecruit.BarEmailManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents lblTotalMailCoutn As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSubject As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFrom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents viewInbox As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridInbox As DevExpress.XtraGrid.GridControl
    Friend WithEvents txtTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents viewDeletedItems As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdDeletedItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents PopupControlContainer1 As DevExpress.XtraBars.PopupControlContainer
    Friend WithEvents cmdSend As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents xtratabMailManagement As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents chkSelectAll As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents viewSent As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdSent As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewSentItems As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdSentItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents txtBcc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtcc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents panelComposeEmail As DevExpress.XtraEditors.PanelControl
    Friend WithEvents barOutBox As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents barDeletedItems As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents barDrafts As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents grpclientDesc As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtPositionLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateComple As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtclientName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPosDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' An Integer rather than a Boolean, so it starts at zero and may hold values other than on or
    ''' off.
    ''' </summary>
    Private UseSmarthost As Integer
    Private keyHtble As Integer = 0
    Private Clear As Boolean
    ''' <summary>
    ''' Both hashtables are created with the instance, so entries can be added before anything else
    ''' assigns them.
    ''' </summary>
    Private htble As Hashtable = New Hashtable()
    Private htbleValues As Hashtable = New Hashtable()
    Private Delete As Boolean
    Private candmain As String
    Private email As String
    ''' <summary>
    ''' Stays Nothing until some member assigns it, so reads must come after that.
    ''' </summary>
    Private myReader As System.IO.StringReader
    ''' <summary>
    ''' These repository items are built when the instance is created, before InitializeComponent
    ''' runs in the constructor.
    ''' </summary>
    Private rptAttachImage As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
    Private rptflagImage As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
    Private components As System.ComponentModel.IContainer
    Private arrlist As ArrayList = New ArrayList()
    ''' <summary>
    ''' Set to False explicitly, which is also the default for a Boolean field.
    ''' </summary>
    Private msgFlag As Boolean = False
    Private ds As DataSet = New DataSet()
    Private flg As Boolean
    Private Temp_Ds As DataSet = New DataSet()
    Private emailUid As String
    Private emailusername As String
    ''' <summary>
    ''' The server settings from here on start as Nothing, and both port fields are strings, so any
    ''' numeric use has to convert them first.
    ''' </summary>
    Private passoword As String
    Private smtpServ As String
    Private DNSSERVER As String
    Private Pop3Server As String
    Private POP3PORT As String
    Private SMTPPORT As String
    Private MailSendFlag As Boolean
    Private Outbox As Boolean
    Private ShowCand As String
    Private ShowCand1 As String
    Private cnt As Integer = 0
    Private ds2 As DataSet = New DataSet()
    Private ds1 As DataSet = New DataSet()
    ''' <summary>
    ''' Starts as Nothing, so code that reads a grid hit result must check that one has been stored.
    ''' </summary>
    Private hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = Nothing

    ''' <summary>
    ''' InitializeComponent has to run before any control field is used, because until then each one
    ''' is Nothing and no WithEvents handler is attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
