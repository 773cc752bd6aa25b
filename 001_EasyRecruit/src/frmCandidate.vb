' Holds the candidate entry screen as a DevExpress user control. The constructor decides between
' adding a new candidate and editing an existing one from the code it is given. A nonzero code
' switches to Edit mode: it fills the general fields and the education and experience grids for
' that code, and it enables the status box. Zero switches to Add mode. The Mode string, the
' candidate code and the resume path are kept on the instance for the rest of the class to share.
' Grid colors and grid properties are applied only after both grids have been loaded, whichever
' branch ran.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmCandidate

    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbGender As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbPrefix As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents viewExperience As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdExpDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExpUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdExpAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grdExperience As DevExpress.XtraGrid.GridControl
    Friend WithEvents grbExperience As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents viewEducation As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdEduDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdEduAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdEduUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbPassingMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbMaritalStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbPasingYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents grdEducation As DevExpress.XtraGrid.GridControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grbEducation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtAdd3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtAdd2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAdd1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstWorkType As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtResumePath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdBrowse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtHphone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOphone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtpRegDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtExperience As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtSalary As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RTFResume As System.Windows.Forms.RichTextBox
    Friend WithEvents txtPin1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSkills As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtExpSal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCity1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCountry1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtPoslvl As DevExpress.XtraEditors.TextEdit

    Dim OldResPath As String ' For Storing the Original Path Because Cancel Button cick
    Dim GenValueChanged As Boolean
    Dim SaveFlag As Boolean
    ''' <summary>
    ''' Candidate code passed to the constructor, stored as a Double. A value of 0 means a new
    ''' candidate; otherwise it is the key handed to each Show...Info call in Edit mode.
    ''' </summary>
    Dim TCandCode As Double
    ''' <summary>
    ''' Created once per control instance at field initialization, so the data set already exists
    ''' before the constructor calls any load method.
    ''' </summary>
    Dim ds As New DataSet
    Dim GenTabSave As Boolean
    ''' <summary>
    ''' Set by the constructor only, to "Edit" when the code is nonzero and to "Add" when it is
    ''' zero.
    ''' </summary>
    Dim Mode As String
    ''' <summary>
    ''' In Add mode this is empty. In Edit mode it holds the resume path text as it stood right
    ''' after the general info was loaded.
    ''' </summary>
    Dim EditResumePath As String
    Dim SaveTrue As Boolean
    Dim RTFResumePath As String
    Dim EditOpen As Boolean

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' cCode defaults to 0, so calling New() with no argument opens the control in Add mode.
    ''' </summary>
    Public Sub New(Optional ByVal cCode As Double = 0)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        IntializeSecurity(Me, False, "")

        ' Save starts disabled in both modes, and nothing in the constructor turns it back on.
        cmdSave.Enabled = False


        ' The code is stored before the branch below, so every load call reads the same value.
        TCandCode = cCode


        ' The registration date cannot be picked past today. The limit is fixed at construction,
        ' so a control left open past midnight keeps the earlier day as its maximum.
        dtpRegDate.Properties.MaxValue = Now.Date

        ' Defaults the date of birth to today minus 18 years, with the same month and day. DateAdd
        ' clamps 29 February to 28 February when the target year is not a leap year.
        dtpDOB.EditValue = DateAdd(DateInterval.Year, -18, Now.Date)

        ' Edit
        If cCode <> 0 Then
            Mode = "Edit"
            ' General info is loaded first so that txtResumePath already holds the stored path
            ' when the next line copies it.
            ShowGeneralInfo(TCandCode)
            EditResumePath = txtResumePath.Text
            ShowEducationalInfo(TCandCode)
            ShowExperienceInfo(TCandCode)
            ' The status list is cleared before it is refilled, so items never pile up. Both modes
            ' offer the same two choices.
            cmbStatus.Properties.Items.Clear()
            cmbStatus.Properties.Items.Add("Available")
            cmbStatus.Properties.Items.Add("Unavailable")
            cmbStatus.Enabled = True
        Else
            ' Add
            Mode = "Add"
            ' With no candidate yet, both grids are loaded with the fixed value -9999999 in place
            ' of a candidate code.
            ShowEducationalInfo(-9999999)
            ShowExperienceInfo(-9999999)
            EditResumePath = ""
            cmbStatus.Properties.Items.Clear()
            cmbStatus.Properties.Items.Add("Available")
            cmbStatus.Properties.Items.Add("Unavailable")
            ' In Add mode the status box is filled but stays disabled, so the user cannot pick a
            ' status for a new record from this control.
            cmbStatus.Enabled = False
        End If

        ' Colors and grid properties are set after the data load in either branch, so both grids
        ' get the same styling.
        SetGridColors(Me.viewEducation)
        SetGridColors(Me.viewExperience)
        GridPropery(Me.viewEducation)
        GridPropery(Me.viewExperience)

    End Sub

    ''' <summary>
    ''' On an explicit dispose, frees the designer container only if it was created. The base
    ''' control is then always given the chance to release its own resources, whatever the disposing
    ''' flag is.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
