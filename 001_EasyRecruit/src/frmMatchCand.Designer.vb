Partial Class frmMatchCand
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer
    Private ds As New System.Data.DataSet
    Private Qry As String
    Private fl As Integer
    Private s_TextResume As String = ""
    Private Keyword As String
    Private SKILLKeyword As String
    Private Education As String
    Private MajorSuject As String
    Private IndustryType As String
    Private LocationCity As String
    Private PositionLevel As String
    Private StrAndOr As String = " Or "

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtExpMin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cmdShortlist As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdShortlistRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rdoKeywords As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtKeyword As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents grdQualification As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewQualification As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtSkill As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents rdoSkills As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtCurrentSalaryMax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCurrentSalaryMin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtExpectedSalayMax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtExpectedSalaryMin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExpMax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkPreviewCV As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdSearchCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rptQualiEss As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents grdMajorsubject As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewMajorSubject As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents rptMajorSubjectEss As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents grdIndustryType As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewIndustryType As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents rptIndustryTypeEss As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents grdLocation As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewLocation As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents rptLocationEss As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents grdSearchCandidate As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewSearchCandidate As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents xtratabCriteria As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtratabSearchCriteria As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents rptchkSearchCand As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rptchkMatchCand As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents rtfResumeShow As System.Windows.Forms.RichTextBox
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblResumeNot As System.Windows.Forms.Label
    Friend WithEvents cmdReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grdShortlisted As DevExpress.XtraGrid.GridControl
    Friend WithEvents chkSearchAvailableCand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents viewShortlisted As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdPosLvl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gvPosLvl As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents rptPoslvl As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
