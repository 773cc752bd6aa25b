Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Commands
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.VCalendar
Imports DevExpress.Utils
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data.Odbc
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class frmMatchCand
    Inherits DevExpress.XtraEditors.XtraForm
    'Variable declaration

    Private Sub rptQualiEss_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles rptQualiEss.QueryCheckStateByValue, rptMajorSubjectEss.QueryCheckStateByValue, rptIndustryTypeEss.QueryCheckStateByValue, rptLocationEss.QueryCheckStateByValue, rptPoslvl.QueryCheckStateByValue
        ' String values
        If e.Value Is Nothing Then Return
        ' The value arrives as an object, so it is turned into text before matching. That lets a
        ' Boolean True, an integer 1 and the text "Yes" all fall into the same case.
        Dim s As String = e.Value.ToString()
        Select Case s

            ' For example, a cell holding the Boolean True gives "True" from ToString, so its box
            ' shows checked.
            Case "True", "Yes", "1"
                e.CheckState = CheckState.Checked

            Case "False", "No", "0"
                e.CheckState = CheckState.Unchecked

            ' Any value not listed here, such as an empty string or "2", shows as indeterminate
            ' rather than being forced to checked or unchecked.
            Case Else
                e.CheckState = CheckState.Indeterminate

        End Select
        ' Setting Handled makes the editor use the CheckState set above instead of its own
        ' value-to-state matching.
        e.Handled = True


    End Sub
    ''' <summary>
    ''' Each master grid is filled by FillMaster before SetGridSelected is called on the same view.
    ''' SetGridSelected then marks the values saved for the vacancy whose code is in
    ''' MainModule.QueryString. The grid options, the first tab and the Any/All choice are set last.
    ''' </summary>
    Private Sub frmMatchCand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Call source Education ,Majorsubject,Industry Type and Location
        FillMaster("DEGM", grdQualification, viewQualification, rptQualiEss)
        FillMaster("MJDM", grdMajorsubject, viewMajorSubject, rptMajorSubjectEss)
        FillMaster("INDU", grdIndustryType, viewIndustryType, rptIndustryTypeEss)
        FillMaster("STCT", grdLocation, viewLocation, rptLocationEss)

        ' Position level follows the same pattern, but its view and repository item are named
        ' gvPosLvl and rptPoslvl.
        FillMaster("POSL", grdPosLvl, gvPosLvl, rptPoslvl)
        SetTextBoxValue()

        ' The filter is built as text by joining rqPCode to MainModule.QueryString with no quotes.
        ' The last argument names the column whose stored values are marked in the grid.
        SetGridSelected(viewQualification, "VACANCY_EDU", "VACANCY_EDU.rqPCode=" & MainModule.QueryString & "", "VACANCY_EDU.rqqualf")
        SetGridSelected(viewMajorSubject, "VACANCY_SUB", "VACANCY_SUB.rqPCode=" & MainModule.QueryString & "", "VACANCY_SUB.rqsubject")
        SetGridSelected(viewIndustryType, "VACANCY_INDTYPE", "VACANCY_INDTYPE.rqPCode=" & MainModule.QueryString & "", "VACANCY_INDTYPE.rqindutype")
        SetGridSelected(viewLocation, "VACANCY_LOC", "VACANCY_LOC.rqPCode=" & MainModule.QueryString & "", "VACANCY_LOC.rqlocpref")
        ' Position level is read from the VACANCY table itself, not from a child table like the
        ' other four criteria.
        SetGridSelected(gvPosLvl, "VACANCY", "VACANCY.rqPCode=" & MainModule.QueryString & "", "VACANCY.rqlevel")

        xtratabSearchCriteria.SelectedTabPageIndex = 0
        ' The same fixed view settings are applied to all seven grids, including the two result
        ' grids filled later by SearchCandidate.
        GridPropery(viewShortlisted)
        GridPropery(viewIndustryType)
        GridPropery(viewLocation)
        GridPropery(viewMajorSubject)
        GridPropery(viewQualification)
        GridPropery(gvPosLvl)
        GridPropery(viewSearchCandidate)
        txtKeyword.Focus()

        ' Index 1 is the "Any" option, so criteria are joined with Or. StrAndOr is only set by
        ' RadioGroup1_SelectedIndexChanged, which runs when this index actually changes.
        RadioGroup1.SelectedIndex = 1
        optimizeMemory()

    End Sub
    ''' <summary>
    ''' Turns off column moving, filtering menus, grouping and sorting, and hides the indicator and
    ''' group panel. The auto filter row is switched on.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)

        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = False
        GView.OptionsSelection.EnableAppearanceFocusedCell = False

        GView.OptionsView.ShowAutoFilterRow = True
        GView.OptionsView.ShowDetailButtons = False
        GView.OptionsMenu.EnableColumnMenu = False
        GView.OptionsMenu.EnableFooterMenu = False
        GView.OptionsMenu.EnableGroupPanelMenu = False

        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False
    End Sub
    ''' <summary>
    ''' Every column created by PopulateColumns is hidden by giving it VisibleIndex -1. The NAME
    ''' column is then shown alone, at a fixed width.
    ''' </summary>
    Private Sub VisibilitySearchCandidate()
        For i As Integer = 0 To viewSearchCandidate.Columns.Count - 1
            viewSearchCandidate.Columns(i).VisibleIndex = -1
        Next

        viewSearchCandidate.OptionsBehavior.Editable = False

        ' Column names are upper case because Firebird returns unquoted aliases such as Name as
        ' NAME. That is why every column lookup here uses ToUpper.
        viewSearchCandidate.Columns("Name".ToUpper).Visible = True
        ' BestFitColumns runs first, then the fixed width of 319 replaces whatever width it chose
        ' for the name column.
        viewSearchCandidate.BestFitColumns()
        viewSearchCandidate.Columns("Name".ToUpper).Width = 319

        viewSearchCandidate.Columns("Name".ToUpper).Visible = True

    End Sub
    ''' <summary>
    ''' Same steps as VisibilitySearchCandidate, applied to the shortlisted grid.
    ''' </summary>
    Private Sub VisibilityShortlistedCandidate()
        For i As Integer = 0 To viewShortlisted.Columns.Count - 1
            viewShortlisted.Columns(i).VisibleIndex = -1
        Next

        viewShortlisted.OptionsBehavior.Editable = False

        viewShortlisted.Columns("Name".ToUpper).Visible = True
        viewShortlisted.BestFitColumns()
        viewShortlisted.Columns("Name".ToUpper).Width = 319

        viewShortlisted.Columns("Name".ToUpper).Visible = True

    End Sub
    ''' <summary>
    ''' Builds a WHERE prefix in Count from every filled criterion and runs one candidate query into
    ''' the dataset table SearchRsl. It then removes candidates already shortlisted for QueryString2
    ''' with curstatus 4, binds the result grid, switches to the results tab and calls
    ''' BindMatchCandidateGrid.
    ''' </summary>
    Private Sub SearchCandidate()
        Try
            Dim Count As String
            ' Keyword and SKILLKeyword are form-level fields, so they are reset here. Otherwise an
            ' empty text box would reuse the previous search's condition.
            Keyword = ""


            If txtKeyword.Text.Trim <> "" Then
                ' Index 0 and 1 pass the cleaned text to ConvAllWordString or ConvAnyWordString.
                ' Index 2 builds a single LIKE condition on CANDIDATE_RESUME.ResText.
                Select Case rdoKeywords.SelectedIndex
                    Case 0
                        fl = 2
                        Keyword = ConvAllWordString(ReplaceStr(txtKeyword.Text.Trim)).Trim
                    Case 1
                        Keyword = ConvAnyWordString(MainModule.ReplaceStr(txtKeyword.Text.Trim))
                    Case 2
                        Keyword = "CANDIDATE_RESUME.ResText LIKE '%" & Trim(ReplaceStr(txtKeyword.Text.Trim)) & "%'"
                        ' If the cleaned text is only a comma, the condition is dropped. This
                        ' happens when Enter alone was pressed, since txtKeyword_KeyPress turns
                        ' Enter into a comma.
                        If ReplaceStr(txtKeyword.Text.Trim) = "," Then Keyword = ""
                End Select
            End If

            SKILLKeyword = ""

            ' Skills are matched in upper case against upper(CANDIDATE.mname), using the same
            ' three modes taken from rdoSkills.
            If txtSkill.Text.Trim <> "" Then
                Select Case rdoSkills.SelectedIndex
                    Case 0
                        SKILLKeyword = ConvAllWordStringSKILL(ReplaceStr(txtSkill.Text.Trim.ToUpper)).Trim
                    Case 1
                        SKILLKeyword = ConvAnyWordStringSKILL(MainModule.ReplaceStr(txtSkill.Text.Trim.ToUpper)).Trim
                    Case 2
                        SKILLKeyword = "upper(CANDIDATE.mname) LIKE '%" & MainModule.ReplaceStr(txtSkill.Text.Trim.ToUpper) & "%'"
                        If ReplaceStr(txtSkill.Text.Trim) = "," Then SKILLKeyword = ""

                End Select
            End If

            ' Each result is used inside an SQL IN (...) list below. An empty string means nothing
            ' was picked in that grid, and that criterion is skipped.
            Education = PrepareQueryFromGrid(viewQualification)
            MajorSuject = PrepareQueryFromGrid(viewMajorSubject)
            IndustryType = PrepareQueryFromGrid(viewIndustryType)
            LocationCity = PrepareQueryFromGrid(viewLocation)
            PositionLevel = PrepareQueryFromGrid(gvPosLvl)


            ' Count collects the conditions, and each one ends with StrAndOr. For example,
            ' experience 2 to 5 in And mode gives "(...>= 2 AND ...<= 5) And ", which then joins
            ' onto the fixed CntCode clause in the query.
            Count = ""
            ' The three experience checks cannot overlap: both bounds give a range, and one bound
            ' gives a single comparison. Val converts the text, and the KeyPress handler only lets
            ' digits and one point in.
            If txtExpMin.Text.Trim <> "" And txtExpMax.Text.Trim <> "" Then
                Count = "(cast(CANDIDATE.TotExpYr as double precision) >= " & Val(txtExpMin.Text.Trim) & " AND cast(CANDIDATE.TotExpYr as double precision) <= " & Val(txtExpMax.Text.Trim) & ")" & _
                StrAndOr & ""
            End If
            If txtExpMin.Text.Trim <> "" And txtExpMax.Text.Trim = "" Then
                Count = Count & "cast(CANDIDATE.TotExpYr as double precision) >= " & Val(txtExpMin.Text.Trim) & " " & StrAndOr & ""
            End If
            If txtExpMin.Text.Trim = "" And txtExpMax.Text.Trim <> "" Then
                Count = Count & "cast(CANDIDATE.TotExpYr as double precision) <= " & Val(txtExpMax.Text.Trim) & " " & StrAndOr & ""
            End If
            ' Expected salary is compared against CANDIDATE.expctc cast to double, with the same
            ' three-way choice of bounds as experience.
            If txtExpectedSalaryMin.Text.Trim <> "" And txtExpectedSalayMax.Text.Trim <> "" Then
                Count = Count & "(CAST(CANDIDATE.expctc AS double precision) >= " & Val(txtExpectedSalaryMin.Text.Trim) & "  AND CAST(CANDIDATE.expctc AS double precision) <= " & Val(txtExpectedSalayMax.Text.Trim) & " ) " & StrAndOr & ""
            End If
            If txtExpectedSalaryMin.Text.Trim <> "" And txtExpectedSalayMax.Text.Trim = "" Then
                Count = Count & "(CAST(CANDIDATE.expctc AS double precision) >= " & Val(txtExpectedSalaryMin.Text.Trim) & " ) " & StrAndOr & ""
            End If
            If txtExpectedSalaryMin.Text.Trim = "" And txtExpectedSalayMax.Text.Trim <> "" Then
                Count = Count & "(CAST(CANDIDATE.expctc AS double precision) <= " & Val(txtExpectedSalayMax.Text.Trim) & " ) " & StrAndOr & ""
            End If

            ' Current salary uses CANDIDATE.PrtCTC with the same three-way choice of bounds.
            If txtCurrentSalaryMin.Text.Trim <> "" And txtCurrentSalaryMax.Text.Trim <> "" Then
                Count = Count & "(CAST(CANDIDATE.PrtCTC AS double precision) >= " & Val(txtCurrentSalaryMin.Text.Trim) & "  AND CAST(CANDIDATE.PrtCTC AS double precision) <= " & Val(txtCurrentSalaryMax.Text.Trim) & " ) " & StrAndOr & ""
            End If
            If txtCurrentSalaryMin.Text.Trim <> "" And txtCurrentSalaryMax.Text.Trim = "" Then
                Count = Count & "CAST(CANDIDATE.PrtCTC AS double precision) >= " & Val(txtCurrentSalaryMin.Text.Trim) & " " & StrAndOr & ""
            End If
            If txtCurrentSalaryMin.Text.Trim = "" And txtCurrentSalaryMax.Text.Trim <> "" Then
                Count = Count & "CAST(CANDIDATE.PrtCTC AS double precision) <= " & Val(txtCurrentSalaryMax.Text.Trim) & " " & StrAndOr & ""
            End If

            ' A candidate degree matches if its code is in the selected list, or if its degree
            ' level id (looked up through miscmst and degreelevel) is in that list.
            If Education.Trim <> "" Then
                Count = Count & "(CANDIDATE_EDU.degree in ( select  miscmst.code from miscmst inner join  degreelevel on miscmst.degreelevel = degreelevel.id where degreelevel.id IN (" & Education.Trim & ")) or CANDIDATE_EDU.degree in (" & Education.Trim & ")) " & StrAndOr & ""
            End If
            If MajorSuject.Trim <> "" Then
                Count = Count & "(CANDIDATE_EDU.MajorSub IN (" & MajorSuject.Trim & ")) " & StrAndOr & ""
            End If
            If IndustryType.Trim <> "" Then
                Count = Count & "(CANDIDATE_EXP.indtype IN (" & IndustryType.Trim & ")) " & StrAndOr & ""
            End If
            If LocationCity.Trim <> "" Then
                Count = Count & " (CANDIDATE.CCITY IN (" & LocationCity.Trim & ")) " & StrAndOr & ""
            End If
            If PositionLevel.Trim <> "" Then
                Count = Count & " (CANDIDATE.CPOSLVL IN (" & PositionLevel.Trim & ")) " & StrAndOr & ""
            End If

            ' The whole fragment, including any literal search text, is upper-cased before being
            ' wrapped in parentheses.
            If Keyword.Trim <> "" Then
                Count = Count & "(" & Keyword.ToUpper.Trim & ") " & StrAndOr & ""
            End If

            If SKILLKeyword.Trim <> "" Then
                Count = Count & "(" & SKILLKeyword.ToUpper.Trim & ") " & StrAndOr & ""
            End If

            ' In Or mode, the last three characters "Or " are cut off, the group is put in
            ' parentheses, and it is joined with And. For example, "(A) Or (B) Or " becomes "((A)
            ' Or (B) ) And". In And mode the trailing " And " already joins the fixed clauses.
            If StrAndOr = " Or " And Not Count = "" Then
                Count = "(" & Count.Substring(0, Count.Length - 3) & ")" & " And"
            Else

            End If

            ' When the box is unchecked, the query also requires upper(STATUS) = 'AVAILABLE'. When
            ' it is checked, that condition is left out and only DFlag = 1 remains.
            If chkSearchAvailableCand.Checked = False Then
                Qry = ""
                ' DISTINCT collapses the duplicate rows that appear when one candidate joins to
                ' several education, experience or resume rows.
                Qry = " SELECT DISTINCT CANDIDATE.CntCode AS Code, CANDIDATE.Prefix || ' ' || CANDIDATE.FName || ' ' || CANDIDATE.LName AS Name,  CANDIDATE.CAdd1 || ' ' || CANDIDATE.CAdd2 || ' ' || CANDIDATE.CAdd3 AS Address, CITY.Name AS City,   STATE.Name || '-' || COUNTRY.Name AS StateCountry, CANDIDATE.HSTD1 || '-' || CANDIDATE.HPhone1 AS HomePhone, CANDIDATE.email1 AS Email,  CANDIDATE.Gender AS Gender, CANDIDATE.DOB , CANDIDATE.CState AS State, CANDIDATE.TotExpYr AS Experience,   CANDIDATE.PrtCTC AS PresentCTC, CANDIDATE.ExpCTC AS ExpectedCTC  FROM MISCMST SRCOFCV RIGHT OUTER JOIN CANDIDATE_EDU RIGHT OUTER JOIN CANDIDATE LEFT OUTER JOIN CANDIDATE_EXP ON CANDIDATE.CNTCODE = CANDIDATE_EXP.CNTCODE LEFT OUTER JOIN CANDIDATE_RESUME ON CANDIDATE.CNTCODE = CANDIDATE_RESUME.CntCode ON CANDIDATE_EDU.CNTCODE = CANDIDATE.CNTCODE LEFT OUTER JOIN MISCMST CITY ON CANDIDATE.CCITY = CITY.CODE LEFT OUTER JOIN MISCMST COUNTRY ON CANDIDATE.CCOUNTRY = COUNTRY.CODE LEFT OUTER JOIN MISCMST STATE ON CANDIDATE.CSTATE = STATE.CODE ON SRCOFCV.CODE = CANDIDATE.SRCOFCV WHERE " & Count & " (CANDIDATE.CntCode IS NOT NULL) AND (CANDIDATE.DFlag = 1) AND upper(CANDIDATE.STATUS) ='AVAILABLE'"

            ElseIf chkSearchAvailableCand.Checked = True Then
                Qry = ""
                Qry = " SELECT DISTINCT CANDIDATE.CntCode AS Code, CANDIDATE.Prefix || ' ' || CANDIDATE.FName || ' ' || CANDIDATE.LName AS Name,  CANDIDATE.CAdd1 || ' ' || CANDIDATE.CAdd2 || ' ' || CANDIDATE.CAdd3 AS Address, CITY.Name AS City,   STATE.Name || '-' || COUNTRY.Name AS StateCountry, CANDIDATE.HSTD1 || '-' || CANDIDATE.HPhone1 AS HomePhone, CANDIDATE.email1 AS Email,  CANDIDATE.Gender AS Gender, CANDIDATE.DOB , CANDIDATE.CState AS State, CANDIDATE.TotExpYr AS Experience,   CANDIDATE.PrtCTC AS PresentCTC, CANDIDATE.ExpCTC AS ExpectedCTC  FROM MISCMST SRCOFCV RIGHT OUTER JOIN CANDIDATE_EDU RIGHT OUTER JOIN CANDIDATE LEFT OUTER JOIN CANDIDATE_EXP ON CANDIDATE.CNTCODE = CANDIDATE_EXP.CNTCODE LEFT OUTER JOIN CANDIDATE_RESUME ON CANDIDATE.CNTCODE = CANDIDATE_RESUME.CntCode ON CANDIDATE_EDU.CNTCODE = CANDIDATE.CNTCODE LEFT OUTER JOIN MISCMST CITY ON CANDIDATE.CCITY = CITY.CODE LEFT OUTER JOIN MISCMST COUNTRY ON CANDIDATE.CCOUNTRY = COUNTRY.CODE LEFT OUTER JOIN MISCMST STATE ON CANDIDATE.CSTATE = STATE.CODE ON SRCOFCV.CODE = CANDIDATE.SRCOFCV WHERE " & Count & " (CANDIDATE.CntCode IS NOT NULL) AND (CANDIDATE.DFlag = 1)"
            End If

            ' Rows from the previous search are cleared before the table is filled again under the
            ' same name.
            If ds.Tables.Contains("SearchRsl") Then
                ds.Tables("SearchRsl").Clear()
            End If
            MyCon.FillDataset(ds, Qry, "SearchRsl")


            ' AL collects the row indices of candidates who already have a SHORTLISTED row for
            ' QueryString2 with curstatus 4. These are removed from the results below.
            Dim AL As New ArrayList
            Dim i As Integer
            AL.Clear()

            For i = 0 To ds.Tables("SearchRsl").Rows.Count - 1
                Qry = ""
                Qry = "Select Count(SHORTLISTED.CntCode) " & _
                            " FROM SHORTLISTED " & _
                            " WHERE (SHORTLISTED.CLCode = " & QueryString2 & ") AND (SHORTLISTED.CntCode = " & ds.Tables("SearchRsl").Rows(i)("Code".ToUpper) & ") AND " & _
                            "(SHORTLISTED.curstatus = 4) "

                ' One scalar count query runs per result row.
                If MyCon.ExecuteScalar(Qry) > 0 Then
                    AL.Add(i)
                End If
            Next

            ' Indices are deleted from the highest down, so each stored index still points at the
            ' row it was recorded for.
            AL.Sort()
            AL.Reverse()
            For i = 0 To AL.Count - 1
                ds.Tables("SearchRsl").Rows(AL(i)).Delete()
            Next

            ' AcceptChanges drops the rows marked as deleted, so the grid never shows them.
            ds.Tables("SearchRsl").AcceptChanges()
            Me.grdSearchCandidate.DataSource = ds.Tables("SearchRsl")
            ' Columns are rebuilt from the current table on each search, then
            ' VisibilitySearchCandidate hides all but NAME.
            Me.viewSearchCandidate.PopulateColumns(ds.Tables("SearchRsl"))
            VisibilitySearchCandidate()

            ' Changing the tab fires xtratabSearchCriteria_SelectedPageChanged, which moves focus
            ' to the result grid.
            xtratabSearchCriteria.SelectedTabPageIndex = 1
            BindMatchCandidateGrid()

        Catch ex As Exception
            ' Any failure is shown as an information message and is not rethrown. The grid keeps
            ' whatever it showed before.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ' "All" joins the criteria with And, "Any" with Or.
        If RadioGroup1.SelectedIndex = 0 Then
            StrAndOr = " And "
        Else
            ' The surrounding spaces matter because the fragments are joined directly.
            ' SearchCandidate also compares against exactly " Or ".
            StrAndOr = " Or "
        End If
    End Sub

    ''' <summary>
    ''' This handler runs both when the preview box is toggled and when the focused result row
    ''' changes. The preview is cleared each time before the file for the new row is checked.
    ''' </summary>
    Private Sub chkPreviewCV_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPreviewCV.CheckStateChanged, viewSearchCandidate.FocusedRowChanged
        Dim sfile As String
        rtfResumeShow.Clear()
        lblResumeNot.Visible = False
        If chkPreviewCV.Checked = False Then Exit Sub
        ' The file name is ResumePath followed by the candidate's CODE value and ".rtf".
        sfile = ResumePath & viewSearchCandidate.GetRowCellValue(viewSearchCandidate.FocusedRowHandle, "Code".ToUpper) & ".rtf"
        ' A negative row handle, which means there is no data row, shows the "not found" label
        ' instead of loading a file.
        If viewSearchCandidate.FocusedRowHandle >= 0 And System.IO.File.Exists(sfile) Then
            rtfResumeShow.LoadFile(sfile, RichTextBoxStreamType.RichText)
            ShowEfferctOnKeywords()
        Else
            lblResumeNot.Visible = True
        End If
    End Sub

    Private Sub txtCurrentSalaryMax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCurrentSalaryMax.KeyPress, txtCurrentSalaryMin.KeyPress, txtExpectedSalaryMin.KeyPress, txtExpectedSalayMax.KeyPress, txtExpMax.KeyPress, txtExpMin.KeyPress
        ' Digits, Backspace (8) and a single decimal point.
        e.Handled = IIf((e.KeyChar >= "0" And e.KeyChar <= "9") Or (Asc(e.KeyChar) = 8) Or ((e.KeyChar = ".") And (InStr(sender.Text, ".", CompareMethod.Text) = 0)), False, True)
    End Sub

    Private Sub txtExpMax_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExpMax.Leave, txtExpMin.Leave
        ' Years.months: one month digit gets a leading zero, so 2.5 becomes 2.05.
        If InStr(Trim(sender.Text), ".", CompareMethod.Text) <> 0 Then
            ' Split is safe to index at 1 here, because the text is known to contain a point.
            Dim splitstring() As String = Split(sender.Text, ".")
            If splitstring(1).Length = 1 Then
                ' For example, ".5" gives ".05", which Val turns into 0.05. "2.10" has two digits
                ' after the point and is left unchanged.
                sender.Text = Val(splitstring(0) & ".0" & splitstring(1))
            End If
        End If
    End Sub

    Private Sub txtKeyword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKeyword.KeyPress, txtSkill.KeyPress
        ' The words are split on commas only, so Enter separates them with a comma, not a new line.
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 10 Then e.KeyChar = ","
    End Sub

    ''' <summary>
    ''' The caption count and the Shortlist button follow the view's row count, so the button is
    ''' disabled when the search returns nothing.
    ''' </summary>
    Private Sub viewSearchCandidate_RowCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewSearchCandidate.RowCountChanged
        GroupControl3.Text = "Searched Candidates: " & viewSearchCandidate.RowCount
        cmdShortlist.Enabled = viewSearchCandidate.RowCount > 0
    End Sub

    Private Sub viewShortlisted_RowCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewShortlisted.RowCountChanged
        GroupControl4.Text = "Short Listed Candidates: " & viewShortlisted.RowCount
        cmdShortlistRemove.Enabled = viewShortlisted.RowCount > 0
    End Sub

    Private Sub xtratabCriteria_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtratabCriteria.SelectedPageChanged
        ' Focus moves to the first control in the new page's control collection.
        xtratabCriteria.SelectedTabPage.Controls(0).Focus()
    End Sub

    Private Sub xtratabSearchCriteria_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtratabSearchCriteria.SelectedPageChanged
        ' Page 0 holds the criteria, so focus returns to the keyword box; any other page focuses
        ' the result grid.
        If xtratabSearchCriteria.SelectedTabPageIndex = 0 Then
            txtKeyword.Focus()
        Else
            grdSearchCandidate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Wraps rtfResumeShow.Find and returns the match position, or -1. An empty search text, a
    ''' negative start, or an end not greater than the start returns -1 without searching, unless
    ''' the end is -1, which searches to the end of the text. For example, FindMyText("java", 0, -1)
    ''' searches the whole box.
    ''' </summary>
    Function FindMyText(ByVal searchText As String, ByVal searchStart As Integer, ByVal searchEnd As Integer) As Integer

        ' Initialize the return value to -1 by default.
        Dim returnValue As Integer = -1
        Dim indexToText As Integer
        ' Ensure that a search string and a valid starting point are specified.
        If searchText.Length > 0 And searchStart >= 0 Then
            ' Ensure that a valid ending value is provided.
            If searchEnd > searchStart Or searchEnd = -1 Then
                ' Obtain the location of the search string in rtfResumeShow.
                indexToText = rtfResumeShow.Find(searchText, searchStart, searchEnd, RichTextBoxFinds.None)
                ' Determine whether the text was found in rtfResumeShow.
                If indexToText >= 0 Then
                    ' Return the index to the specified search text.
                    returnValue = indexToText
                End If
            End If
        End If

        Return returnValue

    End Function
End Class
