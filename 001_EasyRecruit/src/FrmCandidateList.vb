' Presents the candidate list in viewCand and, for the focused candidate, fills a read-only detail
' panel, an interview history grid with client rows over interview rows, education and experience
' grids, and a rich text resume preview. ShowGridGen loads the list into table "Cand" of the
' shared DataSet ds and then calls viewCand_FocusedRowChanged, which runs ShowCandidateDetails,
' CandidateProcessHistory, ShowEducationalInfo, ShowExperienceInfo and LoadInRTF for the focused
' code; a negative row handle runs ClearAll instead. Add and edit host a frmCandidate inside a
' FrmDialogForm and, after an OK result, reload the list and refocus the row whose code
' EduExpHashTable("CODE") holds. Delete only flags the candidate row, and both add and import stop
' at 100 candidate rows unless blnRegister is set. EditOpen, set by the MouseUp hit test, decides
' whether a double-click opens the editor.
Imports EasyRecruit.MainModule
Imports EasyRecruit.DifferentDatabase
Imports DevExpress.XtraEditors
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Rows
Imports System.IO
Imports FirebirdSql.Data.FirebirdClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.Utils

Public Class FrmCandidateList
    Inherits DevExpress.XtraEditors.XtraUserControl
    ''' <summary>
    ''' Assigned only by the FormControl constructor; the parameterless constructor leaves it
    ''' Nothing.
    ''' </summary>
    Dim ctlmain As FormControl
    ''' <summary>
    ''' Shared by the list ("Cand"), education ("Educ"), experience ("Exp") and print header
    ''' ("Header") tables. Each loader clears its table in place rather than removing it, so grid
    ''' and report bindings keep pointing at the same DataTable objects. The process history uses
    ''' its own DataSet instead.
    ''' </summary>
    Dim ds As New DataSet
    Dim process As Process
    ''' <summary>
    ''' Holds the outcome of the last MouseUp hit test on viewCand: True only when the release
    ''' landed on a row cell or the row indicator. viewCand_Click and viewCand_DoubleClick act only
    ''' while it is True.
    ''' </summary>
    Dim EditOpen As Boolean

    ''' <summary>
    ''' Runs the same setup as the FormControl constructor, without keeping a FormControl reference.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IntializeSecurity(Me, True, "Candidate List")
        MainModule.SetGridColors(viewHistory)
        MainModule.SetGridColors(viewCand)
        MainModule.SetGridColors(viewEducation)
        MainModule.SetGridColors(viewExperience)
        MainModule.SetGridColors(viewLevel)
        ' Gives all five grid views the same locked layout: no column moving, filtering or
        ' grouping, sorting still allowed, and no filter panel, group panel or row indicator.
        GridPropery(viewHistory)
        GridPropery(viewCand)
        GridPropery(viewEducation)
        GridPropery(viewExperience)
        GridPropery(viewLevel)
        ' Wired here rather than with Handles; each constructor adds it exactly once, so one
        ' double-click runs the handler once.
        AddHandler viewCand.DoubleClick, AddressOf viewCand_DoubleClick
    End Sub
    ''' <summary>
    ''' Stores the passed FormControl before InitializeComponent; apart from that the setup matches
    ''' the parameterless constructor line for line.
    ''' </summary>
    Public Sub New(ByRef tbcon As FormControl)
        MyBase.New()

        ctlmain = tbcon
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IntializeSecurity(Me, True, "Candidate List")
        MainModule.SetGridColors(viewHistory)
        MainModule.SetGridColors(viewCand)
        MainModule.SetGridColors(viewEducation)
        MainModule.SetGridColors(viewExperience)
        MainModule.SetGridColors(viewLevel)
        GridPropery(viewHistory)
        GridPropery(viewCand)
        GridPropery(viewEducation)
        GridPropery(viewExperience)
        GridPropery(viewLevel)
        AddHandler viewCand.DoubleClick, AddressOf viewCand_DoubleClick
    End Sub

    ''' <summary>
    ''' Opens an empty candidate editor in a modal dialog; after an OK result it reloads the list,
    ''' refocuses the saved candidate and refreshes the total label.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd.ItemClick
        Try
            Dim frmDilg As FrmDialogForm
            Dim frmCand As frmCandidate
            ' Without registration the editor is refused once CANDIDATE holds 100 rows. The count
            ' has no WHERE clause, so rows flagged deleted still count: 100 rows with 3 of them
            ' deleted shows 97 in the grid, yet the add stops here.
            If Not blnRegister Then
                If MyCon.ExecuteScalar("select count(*) from CANDIDATE") >= 100 Then
                    MyCon.InformationMessage(Message("A161"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            End If
            QueryString = 0 ' indicate Save mode
            ' The wait dialog covers building the editor only; it is hidden before ShowDialog so
            ' it does not stay over the modal window, and the Catch hides it as well in case
            ' construction fails.
            MyCon.WaitDlg(sWaitDlgStatus.Show, "Loading", "Wait")
            frmDilg = New FrmDialogForm
            ' Code 0 opens the editor with no existing candidate; cmdEdit_Click passes the focused
            ' candidate's code instead.
            frmCand = New frmCandidate(0)
            frmDilg.MainPnl.Controls.Add(frmCand)
            With frmDilg
                .Text = "New - Candidate"
                ' The dialog is sized from the editor's designed size plus 5 pixels each way
                ' before the editor is docked to fill the panel.
                .Width = frmCand.Width + 5
                .Height = frmCand.Height + 5
            End With
            frmCand.Dock = DockStyle.Fill
            MyCon.WaitDlg(sWaitDlgStatus.Hide, "Loding...", "Wait")
            If frmDilg.ShowDialog(Mainfrm) = DialogResult.OK Then
                ShowGridGen()
                ' Refocusing needs a "CODE" entry in EduExpHashTable; when the table is empty,
                ' focus stays where ShowGridGen left it.
                If EduExpHashTable.Count > 0 Then
                    SetCursorOnEditedRow(viewCand, "Code", EduExpHashTable("CODE"))
                End If
                ' RowCount counts only rows that pass the current filter, so the label shows the
                ' visible total rather than the table size.
                lblTotal.Text = "Total Candidates: " & viewCand.RowCount
            End If
        Catch ex As Exception
            MyCon.WaitDlg(sWaitDlgStatus.Hide, "Loding...", "Wait")
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the detail panel and resume box, loads the list, then refreshes the detail panes
    ''' for whichever row ends up focused.
    ''' </summary>
    Private Sub FrmCandidateList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()
        ' Places the total label 800 pixels to the right of this control's own Left.
        lblTotal.Left = (Me.Left + 800)
        optimizeMemory()

        Clear_TextBoxs()

        ' Set before ShowGridGen has loaded any rows; the RowCountChanged and ColumnFilterChanged
        ' handlers keep it current afterwards.
        lblTotal.Text = "Total Candidates: " & viewCand.RowCount

        ' Pins the resume box 100 pixels short of the panel's right edge: Left is panel width
        ' minus 900 and width is 800. For a 1200-wide panel it spans 300 to 1100. LoadInRTF
        ' repeats this placement and also clamps a negative Left.
        RTFText.Top = 0
        RTFText.Left = PanelControl1.Width - 900
        RTFText.Width = 800
        RTFText.Height = PanelControl1.Height
        ' Only the two history views lose the auto filter row; the list, education and experience
        ' views keep their setting.
        Me.viewHistory.OptionsView.ShowAutoFilterRow = False
        Me.viewLevel.OptionsView.ShowAutoFilterRow = False

        ShowGridGen()
        ' ShowGridGen already calls this handler; calling it again here repaints the details after
        ' the label and resume box are set up.
        viewCand_FocusedRowChanged(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Applies the shared layout options to one grid view; the constructors call it once for each
    ''' of the five views.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = True
        GView.OptionsSelection.EnableAppearanceFocusedCell = False
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False
    End Sub

    ''' <summary>
    ''' Loads every candidate whose DFLAG is 1, newest registration first and then by code. The
    ''' inner join to MISCMST on city leaves out any candidate whose CCITY has no matching code row,
    ''' while the outer join on state keeps candidates with no state and shows a null State.
    ''' </summary>
    Private Sub ShowGridGen()
        Try
            Dim Str As String
            Str = "SELECT CANDIDATE.CNTCODE AS CODE, CANDIDATE.FNAME ||' '|| CANDIDATE.LNAME AS CNAME, CITY.NAME AS CITY, " & _
                " STATE.NAME AS STATE, CANDIDATE.EMAIL1,CANDIDATE.MNAME, CANDIDATE.TOTEXPYR, CANDIDATE.PRTCTC, CANDIDATE.STATUS ,CANDIDATE.RECDATE FROM " & _
                " CANDIDATE INNER JOIN MISCMST CITY ON CANDIDATE.CCITY = CITY.CODE LEFT OUTER JOIN MISCMST STATE ON CANDIDATE.CSTATE = STATE.CODE " & _
                " WHERE (CANDIDATE.DFLAG = 1) ORDER BY CANDIDATE.RECDATE desc,CANDIDATE.CNTCODE"
            ' Clearing keeps the existing "Cand" table object, which cmdPrint_Click later binds
            ' the report to.
            If ds.Tables.Contains("Cand") Then ds.Tables("Cand").Clear()
            MyCon.FillDataset(ds, Str, "Cand")
            ' Resetting the data source to Nothing first makes the grid rebind even when the same
            ' table object is assigned again.
            grdCand.DataSource = Nothing
            grdCand.DataSource = ds.Tables("Cand")
            ' PopulateColumns rebuilds the columns from the table, so every caption, editor, width
            ' and format below has to be reapplied on each reload.
            viewCand.PopulateColumns(ds.Tables("Cand"))
            viewCand.BestFitColumns()
            viewCand.Columns("CODE").Caption = "Code"
            viewCand.Columns("CODE").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' CODE keeps its caption but is hidden; the code is still read from it by every detail
            ' loader and command.
            viewCand.Columns("CODE".ToUpper).VisibleIndex = -1
            viewCand.Columns("CNAME".ToUpper).Caption = "Name"
            viewCand.Columns("CITY").Caption = "City"
            viewCand.Columns("STATE").Caption = "State/County"
            viewCand.Columns("EMAIL1").Caption = "Email"
            ' Puts the stdhl editor on the email column; viewCand_MouseUp opens the mail form when
            ' a cell in this column is clicked.
            viewCand.Columns("EMAIL1".ToUpper).ColumnEdit = stdhl
            viewCand.Columns("MNAME").Caption = "Skills/Expertise Area"
            viewCand.Columns("TOTEXPYR").Caption = "Total Exp."
            viewCand.Columns("TOTEXPYR").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            viewCand.Columns("PRTCTC").Caption = "Current Rate/Salary"
            viewCand.Columns("STATUS").Caption = "Status"
            viewCand.Columns("RECDATE").Caption = "Reg. Date"
            viewCand.Columns("RECDATE").FilterMode = ColumnFilterMode.DisplayText
            viewCand.Columns("RECDATE").DisplayFormat.FormatType = FormatType.DateTime
            viewCand.Columns("RECDATE").DisplayFormat.FormatString = DateFormat
            ' Starts at index 1, so column 0 (CODE, the first column in the SELECT) is skipped.
            ' The expression is (grid width / column count) - 1, not width / (count - 1): a
            ' 1000-pixel grid with 10 columns gives each visible column 1000 / 10 - 1 = 99.
            For i As Integer = 1 To viewCand.Columns.Count - 1
                If viewCand.Columns(i).VisibleIndex <> -1 Then
                    viewCand.Columns(i).Width = grdCand.Width / viewCand.Columns.Count - 1
                End If
            Next
            ' CODE gets its own fixed width because the loop above skips it.
            viewCand.Columns("CODE").Width = 50
            ' Refreshes the detail panes for the row now focused in the reloaded data.
            viewCand_FocusedRowChanged(Nothing, Nothing)
        Catch ex As System.Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the education rows of one candidate. ClearAll passes -9999999, which empties the grid
    ''' as long as no candidate has that code. The inner joins to MISCMST mean a row whose degree,
    ''' major subject or institute code has no MISCMST entry does not appear.
    ''' </summary>
    Private Sub ShowEducationalInfo(Optional ByVal cCode As Double = -9999999)
        Dim Str As String
        Try
            Str = "SELECT CN.DEGREE,Deg.NAME AS Degr,CN.COURSETYPE,CN.MAJORSUB,MajSub.NAME AS MajSub,CN.INSTITUTE, " & _
            " Inst.NAME AS Inst,CN.PASSMON,CN.MARKSOBT,CN.ACHIEVEMENTS,CN.TRNNO,CN.SKILL FROM CANDIDATE_EDU CN INNER JOIN " & _
            " MISCMST MajSub ON CN.MAJORSUB = MajSub.CODE INNER JOIN MISCMST Inst ON CN.INSTITUTE = Inst.CODE INNER JOIN  MISCMST Deg ON CN.DEGREE = Deg.CODE" & _
            " WHERE (CN.cntCode = " & cCode & ")"
            ' Clearing in place keeps the grid bound to the same "Educ" table between candidates.
            If ds.Tables.Contains("Educ") Then ds.Tables("Educ").Clear()
            MyCon.FillDataset(ds, Str, "Educ")
            grdEducation.DataSource = ds.Tables("Educ")
            viewEducation.PopulateColumns(ds.Tables("Educ").Columns)
            ' The raw code columns (DEGREE, MAJORSUB, INSTITUTE) are hidden in favour of their
            ' joined names, as are the long text columns and TRNNO.
            viewEducation.Columns("DEGREE").VisibleIndex = -1
            viewEducation.Columns("Degr".ToUpper).Caption = "Qualification"
            viewEducation.Columns("CourseType".ToUpper).Caption = "Type"
            viewEducation.Columns("MajorSub".ToUpper).VisibleIndex = -1
            viewEducation.Columns("MajSub".ToUpper).Caption = "Major Subject"
            viewEducation.Columns("Institute".ToUpper).VisibleIndex = -1
            viewEducation.Columns("Inst".ToUpper).Caption = "Institute"
            viewEducation.Columns("PassMon".ToUpper).Caption = "Year Of Passing"
            viewEducation.Columns("MarksObt".ToUpper).Caption = "Grade/Percentage"
            viewEducation.Columns("Achievements".ToUpper).Caption = "Academic Achievements"
            viewEducation.Columns("SKILL".ToUpper).Caption = "Skills Learnt"
            viewEducation.Columns("Achievements".ToUpper).VisibleIndex = -1
            viewEducation.Columns("SKILL".ToUpper).VisibleIndex = -1
            viewEducation.Columns("TRNNO".ToUpper).VisibleIndex = -1

            ' Drops any column filter so rows of the newly focused candidate are not hidden by a
            ' filter left from the previous one.
            For i As Integer = 0 To viewEducation.Columns.Count - 1
                viewEducation.Columns(i).FilterInfo = ColumnFilterInfo.Empty
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Loads the experience rows of one candidate the same way; the inner join on industry type
    ''' drops rows whose INDTYPE has no MISCMST entry. An error ends the method silently and leaves
    ''' the grid as it was.
    ''' </summary>
    Private Sub ShowExperienceInfo(Optional ByVal cCode As Double = -9999999)
        Dim Str As String
        Try
            Str = "SELECT CM.EMPNAME, CM.POSITIN, CM.LOCATION, CM.EXPSTDT, CM.EXPENDDT, CM.MAJORACHIEV, " & _
            " CM.INDTYPE, INDT.NAME AS INDU, CM.EXPAREA, CM.TRNNO FROM CANDIDATE_EXP CM " & _
            "   INNER JOIN MISCMST INDT ON (CM.INDTYPE = INDT.CODE) WHERE (CM.CNTCODE = " & cCode & ")"
            If ds.Tables.Contains("Exp") Then ds.Tables("Exp").Clear()
            MyCon.FillDataset(ds, Str, "Exp")
            grdExperience.DataSource = ds.Tables("Exp")
            viewExperience.PopulateColumns(ds.Tables("Exp").Columns)
            ' Best fit runs before the captions are changed, so widths follow the raw column names
            ' and data.
            viewExperience.BestFitColumns()
            viewExperience.Columns("EMPNAME".ToUpper).Caption = "Company"
            viewExperience.Columns("POSITIN".ToUpper).Caption = "Job Title"
            viewExperience.Columns("LOCATION".ToUpper).Caption = "Location"
            viewExperience.Columns("EXPSTDT".ToUpper).Caption = "From"
            ' Only the start date gets the shared DateFormat; the end date keeps the default
            ' display.
            viewExperience.Columns("EXPSTDT".ToUpper).DisplayFormat.FormatType = FormatType.DateTime
            viewExperience.Columns("EXPSTDT".ToUpper).DisplayFormat.FormatString = DateFormat
            viewExperience.Columns("EXPENDDT".ToUpper).Caption = "To"
            viewExperience.Columns("MAJORACHIEV".ToUpper).Caption = "Achievements"
            viewExperience.Columns("INDTYPE".ToUpper).VisibleIndex = -1
            viewExperience.Columns("Indu".ToUpper).Caption = "Industry Type"
            viewExperience.Columns("EXPAREA".ToUpper).Caption = "Skills Known"
            viewExperience.Columns("EXPAREA".ToUpper).VisibleIndex = -1
            viewExperience.Columns("MAJORACHIEV".ToUpper).VisibleIndex = -1
            viewExperience.Columns("TRNNO".ToUpper).VisibleIndex = -1

            ' Clears leftover column filters for the same reason as in ShowEducationalInfo.
            For i As Integer = 0 To viewExperience.Columns.Count - 1
                viewExperience.Columns(i).FilterInfo = ColumnFilterInfo.Empty
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Walks only the direct children of XtraTabPage2 and matches exact type names, so editors
    ''' nested in other containers or of derived types are left untouched. Each matched box becomes
    ''' read-only, leaves the tab order and is blanked.
    ''' </summary>
    Private Sub Clear_TextBoxs()
        Dim ctl As Control
        For Each ctl In XtraTabPage2.Controls
            If ctl.GetType.ToString = "DevExpress.XtraEditors.TextEdit" Then
                CType(ctl, TextEdit).Properties.ReadOnly = True
                CType(ctl, TextEdit).TabStop = False
                CType(ctl, TextEdit).Text = ""
            ElseIf ctl.GetType.ToString = "DevExpress.XtraEditors.MemoEdit" Then
                CType(ctl, MemoEdit).Properties.ReadOnly = True
                CType(ctl, MemoEdit).TabStop = False
                CType(ctl, MemoEdit).Text = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' When the last MouseUp hit a row, a negative focused handle (such as the auto filter row)
    ''' clears every detail pane and hides the resume.
    ''' </summary>
    Private Sub viewCand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewCand.Click
        If viewCand.RowCount < 0 Then Exit Sub
        If Not EditOpen Then Exit Sub
        If viewCand.FocusedRowHandle < 0 Then
            lblResumeMsg.Text = "Resume not available."
            RTFText.Visible = False
            ClearAll()
        End If
    End Sub

    ''' <summary>
    ''' Fills the read-only detail boxes from the CANDIDATE row of the focused code. The On Error
    ''' handler resumes at the statement after any failure, so one failed lookup leaves its box
    ''' unchanged while the remaining boxes are still filled.
    ''' </summary>
    Private Sub ShowCandidateDetails()
        On Error GoTo L0
        ' A row with no code value ends the method before any query is built from it.
        If IsNothing(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, viewCand.Columns("Code".ToUpper))) Then
            Exit Sub
        End If
        If viewCand.FocusedRowHandle < 0 Then
            Clear_TextBoxs()
            Exit Sub
        End If
        If viewCand.RowCount = 0 Then
            Clear_TextBoxs()
            Exit Sub
        End If

        Dim qstr As String, ff As FbDataReader

        ' In Firebird a concatenation with a null operand is null, so a missing PREFIX, FNAME or
        ' LNAME leaves the whole Name box empty rather than a partial name.
        qstr = "SELECT PREFIX || ' ' || FNAME || ' ' || LNAME AS CNAME,CADD1,CADD2,CADD3 ," & _
        "CCITY,CSTATE,CCOUNTRY,TOTEXPYR, " & _
        " HPHONE1,OPHONE1,MOBILE1,EMAIL1,PRTCTC,EXPCTC,CPOSLVL,RESUMEPATH FROM CANDIDATE WHERE  (CNTCODE = " & viewCand.GetRowCellValue(viewCand.FocusedRowHandle, viewCand.Columns("Code".ToUpper)) & ")"
        ff = MyCon.ExecuteReader(qstr)
        If ff.Read Then
            'Show field details
            txtName.Properties.Value = ff("CNAME")
            ' The three address lines are stacked with line breaks into one box.
            txtAddress.Properties.Value = ff("CADD1") & vbCrLf & ff("CADD2") & vbCrLf & ff("CADD3")

            ' IIf evaluates both arguments, so the MiscMST lookup runs even when the code is
            ' DBNull; ToString gives Val an empty string then, so the box is cleared.
            txtCity.Properties.Value = IIf(IsDBNull(ff("CCITY")), "", MyCon.ExecuteScalar("Select Name From MiscMST Where Code = " & Val(ff("CCITY").ToString) & ""))
            txtState.Properties.Value = IIf(IsDBNull(ff("CSTATE")), "", MyCon.ExecuteScalar("Select Name From MiscMST Where Code = " & Val(ff("CSTATE").ToString) & ""))
            txtCountry.Properties.Value = IIf(IsDBNull(ff("CCOUNTRY")), "", MyCon.ExecuteScalar("Select Name From MiscMST Where Code = " & Val(ff("CCOUNTRY").ToString) & ""))

            txtExpYear.Properties.Value = ff("TOTEXPYR")
            txtHPhone.Properties.Value = ff("HPHONE1")
            txtOPhone.Properties.Value = ff("OPHONE1")
            txtMobile.Properties.Value = ff("MOBILE1")
            txtEmail.Properties.Value = ff("EMAIL1")
            txtRateSal.Properties.Value = ff("PRTCTC")
            txtExpSal.Properties.Value = ff("EXPCTC")

            ' The Status box shows the MISCMST name for CPOSLVL, looked up the same way as city,
            ' state and country.
            txtStatus.Properties.Value = IIf(IsDBNull(ff("CPOSLVL")), "", MyCon.ExecuteScalar("Select Name From MiscMST Where Code = " & Val(ff("CPOSLVL").ToString) & ""))

            txtResumePath.Properties.Value = ff("RESUMEPATH")
        End If
        ' The reader is closed whether or not a row was found.
        ff.Close()
        Exit Sub
L0:
        Resume Next
    End Sub

    ''' <summary>
    ''' Also called directly with Nothing arguments from Load and ShowGridGen. A negative handle
    ''' clears everything and stops; otherwise the four detail loaders run for the focused code and
    ''' the resume file is looked for.
    ''' </summary>
    Private Sub viewCand_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewCand.FocusedRowChanged
        Dim sfile As String
        If viewCand.FocusedRowHandle < 0 Then
            lblResumeMsg.Text = "Resume not available."
            RTFText.Visible = False
            ClearAll()
        End If
        If viewCand.FocusedRowHandle < 0 Then Exit Sub
        ShowCandidateDetails()
        ' The history loader takes an Integer, so the code is converted with CInt here, while the
        ' education and experience loaders take it as a Double.
        CandidateProcessHistory(CInt(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "CODE")))
        ShowEducationalInfo(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "CODE"))
        ShowExperienceInfo(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "CODE"))
        ' With no resume file on disk, only the text is cleared; the box's visibility and the
        ' message label keep their previous state.
        RTFText.Text = ""
        ' The resume is looked for as ResumePath followed by the candidate code and ".rtf", so
        ' code 42 maps to the file 42.rtf in that folder.
        sfile = ResumePath & viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "Code".ToUpper) & ".rtf"
        Dim a As New System.IO.FileInfo(sfile)
        If a.Exists Then
            LoadInRTF(sfile)
        End If
    End Sub

    ''' <summary>
    ''' Hides the box while loading so a half-loaded document is not shown, then reveals it on
    ''' success. DoEvents lets the "Loading Resume..." label repaint before a possibly slow load.
    ''' </summary>
    Private Sub LoadInRTF(ByVal sFileName As String)
        Try
            RTFText.Visible = False
            RTFText.Top = 0
            RTFText.Left = PanelControl1.Width - 900
            ' When the panel is narrower than 900 pixels the computed Left is negative and is
            ' replaced by 111: a 700-wide panel gives -200, so the box starts at 111.
            If RTFText.Left < 0 Then RTFText.Left = 111
            RTFText.Width = 800
            RTFText.Height = PanelControl1.Height
            lblResumeMsg.Text = "Loading Resume..."
            Application.DoEvents()
            ' Names ending in .TXT load as plain text and anything else as rich text; the callers
            ' here always pass an .rtf name.
            If sFileName.ToString.ToUpper.EndsWith(".TXT") Then
                RTFText.LoadFile(sFileName, RichTextBoxStreamType.PlainText)
            Else
                RTFText.LoadFile(sFileName, RichTextBoxStreamType.RichText)
            End If
            RTFText.Visible = True
        Catch ex As System.Exception
            lblResumeMsg.Text = "Error in loading resume..."
            RTFText.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Opens the focused candidate in the editor dialog and, after an OK result, reloads the list
    ''' and refocuses the saved row.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEdit.ItemClick
        Try
            Dim frmDilg As FrmDialogForm
            Dim frmCand As frmCandidate
            ' Or evaluates both tests; either the auto filter row being focused or no selected row
            ' stops the edit.
            If viewCand.IsFilterRow(viewCand.FocusedRowHandle) Or viewCand.SelectedRowsCount = 0 Then Exit Sub
            ' Delete stays disabled while the editor is open and is re-enabled on both the normal
            ' and the error path.
            cmdDelete.Enabled = False
            MyCon.WaitDlg(sWaitDlgStatus.Show, "Loading", "Wait")
            frmDilg = New FrmDialogForm
            frmDilg.Text = "Edit - Candidate"
            Dim code As Double = CDbl(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "Code".ToUpper))
            frmCand = New frmCandidate(code)
            frmDilg.MainPnl.Controls.Add(frmCand)
            frmDilg.Width = frmCand.Width + 5
            frmDilg.Height = frmCand.Height + 5
            frmCand.Dock = DockStyle.Fill
            MyCon.WaitDlg(sWaitDlgStatus.Hide, "Loding...", "Wait")
            If frmDilg.ShowDialog(Mainfrm) = DialogResult.OK Then
                ShowGridGen()
                If EduExpHashTable.Count > 0 Then
                    SetCursorOnEditedRow(viewCand, "Code", EduExpHashTable("CODE"))
                End If
            End If
            cmdDelete.Enabled = True
        Catch ex As Exception
            MyCon.WaitDlg(sWaitDlgStatus.Hide, "Loding...", "Wait")
            cmdDelete.Enabled = True
            ' The message text gets the prefix "Main" before the exception text.
            MyCon.InformationMessage("Main" & ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks every detail box and reruns the three grid loaders with codes that match no
    ''' candidate, leaving the history, education and experience grids bound to empty results.
    ''' </summary>
    Private Sub ClearAll()
        RTFText.Text = ""
        txtName.Properties.Value = ""
        txtAddress.Properties.Value = ""
        txtCity.Properties.Value = ""
        txtState.Properties.Value = ""
        txtCountry.Properties.Value = ""
        txtExpYear.Properties.Value = ""
        txtHPhone.Properties.Value = ""
        txtOPhone.Properties.Value = ""
        txtMobile.Properties.Value = ""
        txtEmail.Properties.Value = ""
        txtRateSal.Properties.Value = ""
        txtExpSal.Properties.Value = ""
        txtStatus.Properties.Value = ""
        txtResumePath.Properties.Value = ""
        CandidateProcessHistory(-9999)
        ShowEducationalInfo(-9999999)
        ShowExperienceInfo(-9999999)
    End Sub

    ''' <summary>
    ''' Flags the focused candidate as deleted after confirmation, unless the candidate is
    ''' shortlisted for any vacancy whose DFLAG is 1.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDelete.ItemClick
        If viewCand.IsFilterRow(viewCand.FocusedRowHandle) Or viewCand.SelectedRowsCount = 0 Then Exit Sub
        ' A blank or zero code stops the delete before any query runs.
        If Val(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "Code".ToUpper)) = 0 Then Exit Sub
        Dim getno As Integer, sql As String
        sql = "SELECT  Count(VACANCY.RQPCODE) AS Expr " & _
         "FROM VACANCY INNER JOIN SHORTLISTED ON (VACANCY.RQPCODE = SHORTLISTED.RQCLCODE)  " & _
         "WHERE (VACANCY.DFLAG = 1) AND  (SHORTLISTED.CNTCODE = " & viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "Code".ToUpper) & ")"
        ' Any shortlist entry on an active vacancy blocks the delete; the candidate's STATUS only
        ' chooses which message is shown.
        If MyCon.ExecuteScalar(sql) <> 0 Then
            If viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "status".ToUpper) = "Placed" Then
                MyCon.InformationMessage(Message("A153"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Else
                MyCon.InformationMessage(Message("A124"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End If
            Exit Sub
        End If
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            System.Windows.Forms.Application.DoEvents()
            ' Computed before the reload because the deleted row is gone afterwards: deleting the
            ' row at handle 5 of 10 refocuses handle 4.
            getno = IIf(viewCand.RowCount > 1, viewCand.FocusedRowHandle - 1, 0)
            ' This is a soft delete. The row stays with DFlag = 0, so ShowGridGen no longer lists
            ' it, but the unregistered count still includes it. The candidate's own contactmaster
            ' row (CFLAG 2) is removed outright.
            sql = "UPDATE CANDIDATE SET DFlag = 0 WHERE (CntCode = " & viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "Code".ToUpper) & ")"
            MyCon.ExecuteNonQuery(sql)
            sql = "delete from contactmaster where refid= " & viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "Code".ToUpper) & " and cflag = 2"
            MyCon.ExecuteNonQuery(sql)
            ' Raises the shared ChangeInCandidate flag once the delete has run.
            ChangeInCandidate = True
            ClearAll()
            ShowGridGen()
            viewCand.FocusedRowHandle = getno
            lblTotal.Text = "Total Candidates: " & viewCand.RowCount
        End If
    End Sub
    ''' <summary>
    ''' Builds the candidate report from the whole "Cand" table, so rows hidden by a grid filter are
    ''' printed too. Each report label is bound to a column path such as "Cand.CODE".
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint.ItemClick
        If viewCand.RowCount > 0 Then
            Dim a As New rptCandidate
            ' Tables("cand") still finds "Cand" because the DataTableCollection falls back to a
            ' case-insensitive match when only one table name matches.
            a.DataSource = ds.Tables("cand")
            a.xrCode.DataBindings.Add("Text", ds, "Cand.CODE")
            a.xrCandidateName.DataBindings.Add("Text", ds, "Cand.CNAME")
            a.xrEmail.DataBindings.Add("Text", ds, "Cand.EMAIL1")
            a.xrCity.DataBindings.Add("Text", ds, "Cand.CITY")
            a.xrState.DataBindings.Add("Text", ds, "Cand.STATE")
            a.xrExp.DataBindings.Add("Text", ds, "Cand.TOTEXPYR")
            If ds.Tables.Contains("Header") Then ds.Tables("Header").Clear()
            ' Only the first reportheader row is read; FLAG 0 hides both header panels, 1 shows
            ' the fixed image, 2 shows the custom image with two titles, and any other value
            ' leaves the panels as the report defines them.
            MyCon.FillDataset(ds, "select * from reportheader", "Header")
            If ds.Tables("Header").Rows.Count > 0 Then
                If ds.Tables("Header").Rows(0)("FLAG") = 0 Then
                    a.xrPanCustom.Visible = False
                    a.XrPanFix.Visible = False
                ElseIf ds.Tables("Header").Rows(0)("FLAG") = 1 Then
                    a.xrPanCustom.Visible = False
                    a.XrPanFix.Visible = True
                    Dim headerimg As Byte()
                    headerimg = ds.Tables("Header").Rows(0)("IMGFIX")

                    Dim m As New MemoryStream(headerimg)
                    ' An empty image array clears the picture instead of being decoded.
                    If headerimg.Length = 0 Then
                        a.xrPicFix.Image = Nothing
                    Else
                        a.xrPicFix.Image = Image.FromStream(m)
                    End If
                ElseIf ds.Tables("Header").Rows(0)("FLAG") = 2 Then
                    a.xrPanCustom.Visible = True
                    a.XrPanFix.Visible = False
                    Dim headerimg As Byte()
                    headerimg = ds.Tables("Header").Rows(0)("IMGCUSTOM")

                    Dim m As New MemoryStream(headerimg)
                    If headerimg.Length = 0 Then
                        a.xrPicCustom.Image = Nothing
                    Else
                        a.xrPicCustom.Image = Image.FromStream(m)
                    End If
                    a.xrlblT1.Text = ds.Tables("Header").Rows(0)("TITLE1")
                    a.xrlblT2.Text = ds.Tables("Header").Rows(0)("TITLE2")
                End If
            End If
            Try
                ' Preview errors are reported in a message box instead of escaping the click
                ' handler.
                a.ShowPreviewDialog()
            Catch ex As System.Exception
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refilters change the visible row count, so the total label is rewritten here.
    ''' </summary>
    Private Sub viewCand_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewCand.ColumnFilterChanged
        lblTotal.Text = "Total Candidates: " & viewCand.RowCount
    End Sub

    Private Sub cmdExportList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


#Region "Menu"


    Private Sub cmdExport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExport.ItemClick
    End Sub

    ''' <summary>
    ''' Opens the focused candidate's resume file with its associated program, using the same file
    ''' name rule as the preview.
    ''' </summary>
    Private Sub cmdOpenResume_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdOpenResume.ItemClick
        If viewCand.FocusedRowHandle < 0 Then Exit Sub
        If viewCand.RowCount = 0 Then Exit Sub
        Dim sFileName As String = ResumePath & viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "Code".ToUpper) & ".rtf"
        Dim a As New System.IO.FileInfo(sFileName)
        If a.Exists Then
            ' Opens the file with its associated program.
            ShellOpen(sFileName)
        Else
            MyCon.InformationMessage(Message("A75"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End If
    End Sub
    
    ''' <summary>
    ''' The button is disabled during the reload and re-enabled in Finally, so it comes back even if
    ''' the reload fails.
    ''' </summary>
    Private Sub cmdReset_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdReset.ItemClick
        Try
            cmdReset.Enabled = False
            ShowGridGen()

        Catch ex As Exception
        Finally
            cmdReset.Enabled = True
        End Try
    End Sub

#End Region

    Private Sub grdCand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCand.Click

    End Sub

    ''' <summary>
    ''' Records in EditOpen whether the release hit a row cell or row indicator. On such a hit in
    ''' the column captioned "Email" with a non-blank address, a frmSendMail for that address opens
    ''' as a tab in Mainfrm. clcancont is False when the address equals the trimmed mail value and
    ''' True otherwise.
    ''' </summary>
    Private Sub viewCand_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewCand.MouseUp
        Try
            EditOpen = False

            Dim ghit As New GridHitInfo
            ghit = viewCand.CalcHitInfo(New Point(e.X, e.Y))
            ' The hit test is compared by its enum name as text, "RowCell" or "RowIndicator".
            If ghit.HitTest.ToString = "RowCell" Or ghit.HitTest.ToString = "RowIndicator" Then
                EditOpen = True
                If viewCand.RowCount < 0 Then Exit Sub
                If viewCand.IsFilterRow(viewCand.FocusedRowHandle) Or viewCand.SelectedRowsCount = 0 Then Exit Sub
                ' And evaluates both sides, so the email cell is read and trimmed for whichever
                ' column was clicked; any exception ends in the empty outer Catch.
                If viewCand.FocusedColumn.Caption = "Email" And Trim(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "EMAIL1")) <> "" Then
                    Try
                        If mail.Trim = Trim(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "EMAIL1")) Then
                            clcancont = False
                        Else
                            clcancont = True
                        End If
                        Dim frmmail As New frmSendMail("cand", Trim(viewCand.GetRowCellValue(viewCand.FocusedRowHandle, "EMAIL1")))
                        Mainfrm.ShowControl(frmmail, "Simply Mail", Mainfrm.imgTabTitle.Images.Item(5))
                    Catch ex As Exception
                    End Try
                End If
            Else
                EditOpen = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the editor only when the last MouseUp landed on a row cell or row indicator, so
    ''' double-clicking a header or empty area does nothing.
    ''' </summary>
    Private Sub viewCand_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If EditOpen = True Then
            cmdEdit_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Builds the interview history as a master table of clients and a detail table of interviews,
    ''' then binds them as a two-level grid. The counters are Short, which caps them at 32767.
    ''' Control jumps to the label temp when fewer decision rows exist than the schedule count.
    ''' </summary>
    Private Sub CandidateProcessHistory(Optional ByVal Code As Integer = -9999)
        Dim finresult, finno, i, decinumber, rowno As Short
        Dim dr As DataRow
        Dim str1 As String
        Dim sql, countsql As String
        Dim ds1 As DataSet
        Dim flag1, flag2 As Boolean

        Dim ff1 As FbDataReader


        Try
            ds1 = New DataSet
            flag1 = False
            flag2 = False
            ' Master: each client, listed once, with whom the candidate has an interview schedule
            ' on a vacancy whose DFLAG is 1.
            sql = "Select distinct CLIENT.CLCODE ,CLIENT.CLNAME FROM INTSCHDULEDET " & _
            " INNER JOIN CANDIDATE ON CANDIDATE.CNTCODE = INTSCHDULEDET.CNTCODE INNER JOIN CLIENT ON " & _
            " INTSCHDULEDET.CLCODE = CLIENT.CLCODE INNER JOIN " & _
            " VACANCY ON INTSCHDULEDET.RQPCLCODE = VACANCY.RQPCODE " & _
            " WHERE (VACANCY.DFLAG = 1) " & _
            " And (INTSCHDULEDET.CNTCODE = " & Code & ") " & _
            " ORDER BY CANDIDATE.CNTCODE "

            ' Detail: each interview schedule of the candidate on an active vacancy that also has
            ' a shortlist row, newest first. Status1 turns CURSTATUS into text. ST maps the stages
            ' 1, 2, 3 and 7 to 11, 21, 31 and 71 and keeps 4 and 5, so it can be matched against
            ' the decision rows' status. DECI is a placeholder that the loop replaces.
            str1 = "SELECT CLIENT.CLCODE,VACANCY.RQPOSITION,VACANCY.RQPCODE, INTSCHDULEMASTER.INTDATE, INTSCHDULEMASTER.INTTIME,  " & _
    " case when INTSCHDULEMASTER.CURSTATUS = 1 then 'Short Listed (1st Interview)'  " & _
  " when INTSCHDULEMASTER.CURSTATUS = 11 then 'Decision Pending (1st Interview)'   " & _
  " when INTSCHDULEMASTER.CURSTATUS = 2 then 'Short Listed (2nd Interview)'   " & _
  " when INTSCHDULEMASTER.CURSTATUS = 21 then 'Decision Pending (2nd Interview)'  " & _
  " when INTSCHDULEMASTER.CURSTATUS = 3 then 'Short Listed (Final Interview)'  " & _
  " when INTSCHDULEMASTER.CURSTATUS = 31 then 'Decision Pending (Final Interview)'  " & _
  " when INTSCHDULEMASTER.CURSTATUS = 4 then 'Candidate Selected'   " & _
  " when INTSCHDULEMASTER.CURSTATUS = 41 then 'Candidate Placed'   " & _
  " when INTSCHDULEMASTER.CURSTATUS = 5 then 'Candidate Rejected'   " & _
 " when INTSCHDULEMASTER.CURSTATUS = 61 then 'Not Appeared (1st Interview)'  " & _
  " when INTSCHDULEMASTER.CURSTATUS = 62 then 'Not Appeared (2nd Interview)'  " & _
  " when INTSCHDULEMASTER.CURSTATUS = 63 then 'Not Appeared (Final Interview)'  " & _
  " when INTSCHDULEMASTER.CURSTATUS = 64 then 'Not Appeared (3rd Interview)'  " & _
  " when INTSCHDULEMASTER.CURSTATUS = 7 then 'Short Listed (3rd Interview)'  " & _
 " when INTSCHDULEMASTER.CURSTATUS = 71 then 'Decision Pending (3rd Interview)' " & _
 " end as Status1 ,  " & _
 " case when INTSCHDULEMASTER.CURSTATUS = 1 then 11  " & _
 " when INTSCHDULEMASTER.CURSTATUS = 2 then 21   " & _
  " when INTSCHDULEMASTER.CURSTATUS = 3 then 31  " & _
    "  when INTSCHDULEMASTER.CURSTATUS = 4 then 4   " & _
  " when INTSCHDULEMASTER.CURSTATUS = 5 then 5   " & _
  " when INTSCHDULEMASTER.CURSTATUS = 7 then 71  " & _
  " end as ST ,  INTSCHDULEMASTER.REMARK,'x' as DECI" & _
  " FROM CANDIDATE INNER JOIN " & _
  " INTSCHDULEDET ON CANDIDATE.CNTCODE = INTSCHDULEDET.CNTCODE " & _
  " INNER JOIN INTSCHDULEMASTER ON INTSCHDULEDET.SCHID = INTSCHDULEMASTER.SCHID " & _
  " INNER JOIN CLIENT ON INTSCHDULEDET.CLCODE = CLIENT.CLCODE " & _
  " INNER JOIN  VACANCY ON INTSCHDULEDET.RQPCLCODE = VACANCY.RQPCODE" & _
  " INNER JOIN SHORTLISTED ON  VACANCY.RQPCODE= SHORTLISTED.RQCLCODE  " & _
  " and CANDIDATE.CNTCODE=SHORTLISTED.CNTCODE " & _
  " WHERE(VACANCY.DFLAG = 1)  And (CANDIDATE.CNTCODE = " & Code & ")  ORDER BY INTSCHDULEMASTER.INTDATE desc, INTSCHDULEMASTER.INTTIME desc "

            If ds1.Tables.Contains("Detail") Then ds1.Tables("Detail").Clear()
            If ds1.Tables.Contains("Master") Then ds1.Tables("Master").Clear()
            MyCon.FillDataset(ds1, sql, "Master")
            MyCon.FillDataset(ds1, str1, "Detail")
            ' For each interview row, picks one shortlist decision line and stores it in DECI.
            ' When several schedules share a stage, finresult and finno carry over between rows so
            ' that successive rows, newest first, take successive decisions.
            For rowno = 0 To ds1.Tables("Detail").Rows.Count - 1
                Dim iquerynumber As String = ""
                dr = ds1.Tables("Detail").Rows(rowno)
                ' Decision rows for the same client, vacancy and focused candidate whose status
                ' equals the row's ST, newest first; each CASE branch turns a decision code into
                ' readable text.
                sql = "Select d.trndate,d.joiningdate,d.salary,d.salaryunit,d.remark,d.status, " & _
                " case " & _
                " when SHORTLISTED_DETAILS.decision = 2 then ' short listed for second interview' " & _
                " when SHORTLISTED_DETAILS.decision = 7 then ' short listed for third interview ' " & _
                " when SHORTLISTED_DETAILS.decision = 3 then ' short listed for final interview ' " & _
                " when SHORTLISTED_DETAILS.decision = 4 then ' selected ' " & _
                " when SHORTLISTED_DETAILS.decision = 5 then ' rejected ' " & _
                " when SHORTLISTED_DETAILS.decision = 61 then ' Not Appeared (1st Interview) ' " & _
                " when SHORTLISTED_DETAILS.decision = 62 then ' Not Appeared (2nd Interview) ' " & _
                " when SHORTLISTED_DETAILS.decision = 64 then ' Not Appeared (3rd Interview) ' " & _
                " when SHORTLISTED_DETAILS.decision = 63 then ' Not Appeared (Final Interview) ' " & _
                " when SHORTLISTED_DETAILS.decision = 41 then ' placed' end as decision " & _
                " from SHORTLISTED m,SHORTLISTED_DETAILS d where m.trnno=d.trnno and " & _
                " m.clcode=" & ds1.Tables("Detail").Rows(rowno).Item("CLCODE") & _
                " and m.rqclcode=" & ds1.Tables("Detail").Rows(rowno).Item("RQPCODE") & _
                " and m.cntcode=" & viewCand.GetFocusedRowCellValue("CODE") & _
                " and d.status=" & ds1.Tables("Detail").Rows(rowno).Item("ST") & _
                " order by d.trndate desc"

                ff1 = MyCon.ExecuteReader(sql)
                ' decinumber is the plain stage number behind ST: 11, 21, 71 and 31 give 1, 2, 7
                ' and 3. For any other ST it keeps the previous row's value, starting at 0.
                If ds1.Tables("Detail").Rows(rowno).Item("ST") = 11 Then
                    decinumber = 1
                ElseIf ds1.Tables("Detail").Rows(rowno).Item("ST") = 21 Then
                    decinumber = 2
                ElseIf ds1.Tables("Detail").Rows(rowno).Item("ST") = 71 Then
                    decinumber = 7
                ElseIf ds1.Tables("Detail").Rows(rowno).Item("ST") = 31 Then
                    decinumber = 3
                End If


                i = 0
                ' A new count is taken only when no earlier row left schedules pending. Two
                ' stage-1 schedules with decisions D1 (newer) and D2: the first row counts 2,
                ' reads D1 and leaves finresult 1 and finno 1; the second row skips the count,
                ' reads D1 then D2, stores D2 and brings finresult back to 0.
                If finresult = 0 Then
                    countsql = "select count(schid) from INTSCHDULEMASTER " & _
                    "where schid in(select schid from INTSCHDULEDET " & _
                    "where clcode =" & ds1.Tables("Detail").Rows(rowno).Item("CLCODE") & " and rqpclcode=" & ds1.Tables("Detail").Rows(rowno).Item("RQPCODE") & " and cntcode=" & viewCand.GetFocusedRowCellValue("CODE") & ") " & _
                                    " and curstatus=" & decinumber & " "

                    finresult = MyCon.ExecuteScalar(countsql)


                    ' Counts the decision rows; with fewer than the counted schedules the row is
                    ' skipped and DECI stays empty.
                    While ff1.Read
                        i = i + 1
                    End While
                    If i < finresult Then
                        GoTo temp
                    End If
                    finno = 0

                    ff1.Close()
                    ' The counting loop consumed the reader, so the query is run again before the
                    ' decision is read.
                    ff1 = MyCon.ExecuteReader(sql)
                End If
                Dim bcount As Short

                ' Reads until the (finno + 1)-th decision, or the last one if there are fewer;
                ' iquerynumber keeps the text of the last row read.
                bcount = finno + 1
                While ff1.Read

                    ' Builds the line as date, decision and remark, with blanks for null values.
                    iquerynumber = "Date: " & IIf(IsDBNull(ff1("trndate")), "", ff1("trndate")) & "    Decision: " & IIf(IsDBNull(ff1("decision")), "", ff1("decision")) & "    Remark: " & IIf(IsDBNull(ff1("remark")), "", ff1("remark"))

                    bcount = bcount - 1
                    If bcount = 0 Then
                        Exit While
                    End If
                End While
temp:
                ' Each processed row uses up one pending schedule; while some remain, the next row
                ' reads one decision further down the list.
                If finresult > 0 Then
                    finresult = finresult - 1
                End If

                If finresult > 0 Then
                    finno = finno + 1
                End If
                ff1.Close()
                ' AcceptChanges keeps the edited row in the Unchanged state after DECI is written.
                dr("DECI") = iquerynumber
                ds1.Tables("Detail").AcceptChanges()
            Next
            ' The relation named "History" links Master and Detail on CLCODE; the level tree node
            ' of the same name shows each client's interview rows in viewLevel.
            MyCon.SetRelation("Master", "CLCODE", "Detail", "CLCODE", ds1, "History")
            grdHistory.DataSource = ds1.Tables("Master")
            viewHistory.PopulateColumns(ds1.Tables("Master"))
            grdHistory.LevelTree.Nodes.Add("History", viewLevel)
            viewLevel.PopulateColumns(ds1.Tables("Detail"))
            viewHistory.Columns("CLCODE").VisibleIndex = -1
            viewHistory.Columns("CLNAME").Caption = "Client Name"
            viewLevel.Columns("CLCODE").VisibleIndex = -1
            viewLevel.Columns("ST").VisibleIndex = -1
            viewLevel.Columns("RQPCODE").VisibleIndex = -1
            ' DECI is hidden as a column and is instead the preview field of the interview rows.
            viewLevel.Columns("DECI").VisibleIndex = -1
            viewLevel.Columns("RQPOSITION").Caption = "Position"
            viewLevel.Columns("INTDATE").Caption = "Interview Date"
            viewLevel.Columns("INTTIME").DisplayFormat.FormatType = FormatType.DateTime
            ' Interview times display in 12-hour form with an AM or PM marker.
            viewLevel.Columns("INTTIME").DisplayFormat.FormatString = "hh:mm tt"
            viewLevel.Columns("INTTIME").Caption = "Interview Time"
            viewLevel.Columns("STATUS1").Caption = "Status"
            viewLevel.Columns("REMARK").Caption = "Remark"
            viewLevel.PreviewFieldName = "DECI"

        Catch ex As System.Exception
            ' ex.ToString shows the full exception text, including the stack trace, rather than
            ' only the message.
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the mail form for the address in the detail panel's email box, setting clcancont the
    ''' same way viewCand_MouseUp does. A blank address does nothing.
    ''' </summary>
    Private Sub mailhl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mailhl.Click
        If Convert.ToString(txtEmail.Properties.Value).Trim = "" Then Exit Sub
        Try
            If mail.Trim = txtEmail.Properties.Value.Trim Then
                clcancont = False
            Else
                clcancont = True
            End If
            Dim frmmail As New frmSendMail("cand", txtEmail.Properties.Value.Trim)
            Mainfrm.ShowControl(frmmail, "Simply Mail", Mainfrm.imgTabTitle.Images.Item(5))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the total label in step with the visible row count whenever the grid's row count
    ''' changes.
    ''' </summary>
    Private Sub viewCand_RowCountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewCand.RowCountChanged
        lblTotal.Text = "Total Candidates: " & viewCand.RowCount
    End Sub

    ''' <summary>
    ''' Applies the same 100-row limit as cmdAdd_Click, then shows the import dialog. After the
    ''' dialog closes, the list is always reloaded and the saved row refocused, whatever the dialog
    ''' returned, and the dialog is disposed last.
    ''' </summary>
    Private Sub bar_Import_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bar_Import.ItemClick
        If Not blnRegister Then
            If MyCon.ExecuteScalar("select count(*) from CANDIDATE") >= 100 Then
                MyCon.InformationMessage(Message("A161"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
        End If
        Dim frm As ImportResume = New ImportResume("")
        frm.ShowDialog()

        ShowGridGen()
        If EduExpHashTable.Count > 0 Then
            SetCursorOnEditedRow(viewCand, "Code", EduExpHashTable("CODE"))
        End If
        lblTotal.Text = "Total Candidates: " & viewCand.RowCount
        frm.Dispose()
    End Sub
End Class
