' Matches candidates against one vacancy and manages the resulting shortlist. The vacancy's stored
' criteria are loaded into the text boxes and into master grids that FillMaster builds.
' Comma-separated criteria and ticked grid rows are turned into SQL filter fragments by the Conv*
' helpers and PrepareQueryFromGrid. Search results and shortlisted candidates live in the
' "SearchRsl" and "ShortlistRsl" tables of the shared DataSet ds, and rows are moved between them.
' Saving writes each shortlisted candidate into SHORTLISTED for the vacancy and client held in
' QueryString and QueryString2. Database access goes through MyCon and the shared Qry string, and
' several methods catch exceptions and only show their message, so failures leave the form open.
Partial Public Class frmMatchCand
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Highlights keyword matches in rtfResumeShow, but only while chkPreviewCV is ticked and
    ''' Keyword is non-blank. rdoKeywords decides how txtKeyword is read: indexes 0 and 1 split it
    ''' on commas and highlight each term separately, and index 2 highlights the whole trimmed text
    ''' as one phrase. Any other index highlights nothing. The box is made editable for the
    ''' formatting and set back to read-only afterwards.
    ''' </summary>
    Private Sub ShowEfferctOnKeywords()
        If chkPreviewCV.CheckState = CheckState.Checked Then
            If Keyword.Trim() <> "" Then
                Try
                    Select Case rdoKeywords.SelectedIndex
                        Case 0
                            'Case Any Keyword 
                            Dim arrayKeyWord As String()
                            Dim i As Integer, j As Integer
                            rtfResumeShow.ReadOnly = False
                            ' Terms are used exactly as split, so "java, sql" searches for "java"
                            ' and for " sql" with its leading space.
                            arrayKeyWord = Split(txtKeyword.Text.Trim(), ",")
                            For i = 0 To arrayKeyWord.Length - 1
                                Dim StartIndex As Integer
                                StartIndex = 0
                                ' j only caps the number of searches at text length + 1, and the
                                ' position comes from StartIndex. Once FindMyText returns a
                                ' negative index, the guard skips every remaining pass, so the
                                ' loop idles to its end instead of exiting.
                                For j = 0 To rtfResumeShow.Text.Length
                                    If StartIndex >= 0 Then
                                        If j = 0 Then
                                            StartIndex = FindMyText(arrayKeyWord(i), 0 + StartIndex, rtfResumeShow.Text.Length)
                                        Else
                                            ' Later passes start just past the previous hit.
                                            ' Example: in "java and java" with term "java", pass 0
                                            ' finds 0, pass 1 searches from 0 + 4 and finds 9, and
                                            ' pass 2 searches from 13.
                                            StartIndex = FindMyText(arrayKeyWord(i), 0 + StartIndex + arrayKeyWord(i).Length, rtfResumeShow.Text.Length)
                                        End If
                                        If StartIndex >= 0 Then
                                            rtfResumeShow.Select(StartIndex, arrayKeyWord(i).Length)
                                            Me.rtfResumeShow.SelectionColor = Color.Red
                                            ' The new Font copies the family and size of the
                                            ' selected text, so only the style changes, to bold.
                                            Me.rtfResumeShow.SelectionFont = New Font(Me.rtfResumeShow.SelectionFont.FontFamily, Me.rtfResumeShow.SelectionFont.Size, FontStyle.Bold)
                                        End If
                                    End If
                                Next
                            Next

                            rtfResumeShow.ReadOnly = True
                        ' Highlighting is identical to case 0: in either mode, every term found is
                        ' marked.
                        Case 1
                            'Case All Keyword
                            Dim arrayKeyWord As String()
                            Dim i As Integer, j As Integer
                            rtfResumeShow.ReadOnly = False
                            arrayKeyWord = Split(txtKeyword.Text.Trim(), ",")
                            For i = 0 To arrayKeyWord.Length - 1

                                Dim StartIndex As Integer
                                StartIndex = 0
                                For j = 0 To rtfResumeShow.Text.Length
                                    If StartIndex >= 0 Then
                                        If j = 0 Then
                                            StartIndex = FindMyText(arrayKeyWord(i), 0 + StartIndex, rtfResumeShow.Text.Length)
                                        Else
                                            StartIndex = FindMyText(arrayKeyWord(i), 0 + StartIndex + arrayKeyWord(i).Length, rtfResumeShow.Text.Length)
                                        End If
                                        If StartIndex >= 0 Then
                                            Me.rtfResumeShow.Select(StartIndex, arrayKeyWord(i).Length)
                                            Me.rtfResumeShow.SelectionColor = Color.Red
                                            Me.rtfResumeShow.SelectionFont = New Font(Me.rtfResumeShow.SelectionFont.FontFamily, Me.rtfResumeShow.SelectionFont.Size, FontStyle.Bold)
                                        End If
                                    End If
                                Next
                            Next
                            rtfResumeShow.ReadOnly = True

                        Case 2
                            'Case Exact Phrase
                            Dim StartIndex As Integer
                            Dim i As Integer, j As Integer
                            rtfResumeShow.ReadOnly = False
                            StartIndex = 0
                            ' Here i bounds the passes the way j does above, and the whole trimmed
                            ' keyword text is the search term.
                            For i = 0 To rtfResumeShow.Text.Length
                                If StartIndex >= 0 Then
                                    If i = 0 Then
                                        StartIndex = FindMyText(txtKeyword.Text.Trim(), 0 + StartIndex, rtfResumeShow.Text.Length)
                                    Else
                                        StartIndex = FindMyText(txtKeyword.Text.Trim(), 0 + StartIndex + txtKeyword.Text.Trim().Length, rtfResumeShow.Text.Length)
                                    End If
                                    If StartIndex >= 0 Then
                                        Me.rtfResumeShow.Select(StartIndex, txtKeyword.Text.Trim.Length)
                                        Me.rtfResumeShow.SelectionColor = Color.Red
                                        Me.rtfResumeShow.SelectionFont = New Font(Me.rtfResumeShow.SelectionFont.FontFamily, Me.rtfResumeShow.SelectionFont.Size, FontStyle.Bold)
                                    End If
                                End If
                            Next
                            rtfResumeShow.ReadOnly = True
                    End Select

                Catch ex As Exception
                    MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills ds table "ShortlistRsl" from this query and binds it to grdShortlisted, which also
    ''' gives the shortlist pane its columns. cmdShortlist_Click imports search rows into this
    ''' table, and ImportRow fills only columns whose names match. cmdSave_Click reads its CODE
    ''' column, so these aliases have to line up with the search results.
    ''' </summary>
    Private Sub BindMatchCandidateGrid()
        Try
            Qry = ""
            ' In SQL, || with a NULL operand yields NULL, so Name, Address and HomePhone are NULL
            ' whenever any of their parts is. Firebird returns unquoted aliases in upper case, so
            ' the columns arrive as CODE, NAME and so on. The WHERE keeps only rows with a NULL
            ' CntCode and DFlag 55.
            Qry = " SELECT DISTINCT CANDIDATE.CntCode AS Code, CANDIDATE.Prefix || ' ' || CANDIDATE.FName || ' ' || CANDIDATE.MName || ' ' || CANDIDATE.LName AS Name,  CANDIDATE.CAdd1 || ' ' || CANDIDATE.CAdd2 || ' ' || CANDIDATE.CAdd3 AS Address, CITY.Name AS City,   STATE.Name || '-' || COUNTRY.Name AS StateCountry, CANDIDATE.HSTD1 || '-' || CANDIDATE.HPhone1 AS HomePhone, CANDIDATE.email1 AS Email,  CANDIDATE.Gender AS Gender, CANDIDATE.DOB , CANDIDATE.CState AS State, CANDIDATE.TotExpYr AS Experience,   CANDIDATE.PrtCTC AS PresentCTC, CANDIDATE.ExpCTC AS ExpectedCTC  FROM MISCMST SRCOFCV RIGHT OUTER JOIN CANDIDATE_EDU RIGHT OUTER JOIN CANDIDATE LEFT OUTER JOIN CANDIDATE_EXP ON CANDIDATE.CNTCODE = CANDIDATE_EXP.CNTCODE LEFT OUTER JOIN CANDIDATE_RESUME ON CANDIDATE.CNTCODE = CANDIDATE_RESUME.CntCode ON CANDIDATE_EDU.CNTCODE = CANDIDATE.CNTCODE LEFT OUTER JOIN MISCMST CITY ON CANDIDATE.CCITY = CITY.CODE LEFT OUTER JOIN MISCMST COUNTRY ON CANDIDATE.CCOUNTRY = COUNTRY.CODE LEFT OUTER JOIN MISCMST STATE ON CANDIDATE.CSTATE = STATE.CODE ON SRCOFCV.CODE = CANDIDATE.SRCOFCV WHERE (CANDIDATE.CntCode IS  NULL) AND (CANDIDATE.DFlag = 55)"
            ' Emptying the existing table first means a repeated call does not carry earlier rows
            ' forward.
            If (ds.Tables.Contains("ShortlistRsl")) Then
                ds.Tables("ShortlistRsl").Clear()
            End If
            MyCon.FillDataset(ds, Qry, "ShortlistRsl")
            Me.grdShortlisted.DataSource = ds.Tables("ShortlistRsl")
            ' PopulateColumns rebuilds the view's columns from the table before
            ' VisibilityShortlistedCandidate adjusts them.
            Me.viewShortlisted.PopulateColumns(ds.Tables("ShortlistRsl"))
            VisibilityShortlistedCandidate()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the CODE display text of every row whose Essential cell equals 1, joined by commas
    ''' without spaces. With rows coded 12 and 15 ticked it gives "12,15", and with none ticked it
    ''' gives "". The upper-case lookups match the columns FillMaster creates, because Firebird
    ''' upper-cases unquoted aliases.
    ''' </summary>
    Public Function PrepareQueryFromGrid(ByVal grdview As DevExpress.XtraGrid.Views.Grid.GridView) As String
        Dim i As Integer
        Dim strSql As String = ""
        For i = 0 To grdview.RowCount - 1
            If grdview.GetRowCellValue(i, grdview.Columns("Essential".ToUpper())) = 1 Then
                If strSql = "" Then
                    strSql = grdview.GetRowCellDisplayText(i, grdview.Columns("CODE".ToUpper()))
                Else
                    strSql = strSql & "," & grdview.GetRowCellDisplayText(i, grdview.Columns("CODE".ToUpper()))
                End If
            End If
        Next
        Return strSql
    End Function
    ''' <summary>
    ''' Builds an OR chain of case-insensitive substring tests on CANDIDATE.mname, one for each
    ''' comma-separated term. Terms are trimmed and upper-cased, blank ones are skipped, and single
    ''' quotes are doubled so the term stays inside the SQL literal. Example: "java, o'neil" gives
    ''' "upper(CANDIDATE.mname) LIKE '%JAVA%' OR upper(CANDIDATE.mname) LIKE '%O''NEIL%'".
    ''' </summary>
    Public Function ConvAnyWordStringSKILL(ByVal s_MainString As String) As String
        If s_MainString <> "" Then
            Dim arrStr() As String
            Dim i As Int32
            Dim tmpStr As String
            arrStr = Split(s_MainString, ",")
            For i = 0 To arrStr.Length - 1
                If Trim(arrStr(i)) <> "" Then
                    ' tmpStr starts as Nothing, which VB string comparison treats as equal to "",
                    ' so the first kept term takes this branch. If every term is blank, tmpStr
                    ' stays Nothing and IIf returns "".
                    If tmpStr = "" Then
                        tmpStr = "upper(CANDIDATE.mname) LIKE '%" & Trim(arrStr(i).ToUpper()).Replace("'", "''") & "%'"
                    Else
                        tmpStr = tmpStr & " OR upper(CANDIDATE.mname) LIKE '%" & Trim(arrStr(i).ToUpper()).Replace("'", "''") & "%'"
                    End If
                End If
            Next
            Return IIf(IsNothing(tmpStr), "", tmpStr)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Works like ConvAnyWordStringSKILL but joins the terms with AND, so every term must occur in
    ''' mname. For example, "a,b" gives "UPPER(CANDIDATE.mname) LIKE '%A%' AND
    ''' upper(CANDIDATE.mname) LIKE '%B%'".
    ''' </summary>
    Public Function ConvAllWordStringSKILL(ByVal s_MainString As String) As String
        If s_MainString <> "" Then
            Dim arrStr() As String
            Dim i As Int32
            Dim tmpStr As String
            arrStr = Split(s_MainString, ",")
            For i = 0 To arrStr.Length - 1
                If Trim(arrStr(i)) <> "" Then
                    If tmpStr = "" Then
                        tmpStr = "UPPER(CANDIDATE.mname) LIKE '%" & Trim(arrStr(i).ToUpper()).Replace("'", "''") & "%'"
                    Else
                        tmpStr = tmpStr & " AND upper(CANDIDATE.mname) LIKE '%" & Trim(arrStr(i).ToUpper()).Replace("'", "''") & "%'"
                    End If
                End If
            Next
            Return IIf(IsNothing(tmpStr), "", tmpStr)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' The result depends on the field fl. Value 2 gives AND-joined substring tests on
    ''' CANDIDATE_RESUME.ResText. Value 1 gives AND-joined prefix tests on CANDIDATE_EXP.EmpName
    ''' (the term then %, so "Acme" matches "Acme Ltd" but not "New Acme"). Any other value resets
    ''' fl to 0 and returns Nothing rather than "". Unlike the SKILL variants, terms here are not
    ''' upper-cased.
    ''' </summary>
    Public Function ConvAllWordString(ByVal s_MainString As String) As String
        If fl = 2 Then
            If s_MainString <> "" Then
                Dim arrStr() As String
                Dim i As Int32
                Dim tmpStr As String
                arrStr = Split(s_MainString, ",")
                For i = 0 To arrStr.Length - 1
                    If Trim(arrStr(i)) <> "" Then
                        If tmpStr = "" Then
                            tmpStr = "CANDIDATE_RESUME.ResText LIKE '%" & Trim(arrStr(i)).Replace("'", "''") & "%'"
                        Else
                            tmpStr = tmpStr & " AND CANDIDATE_RESUME.ResText LIKE '%" & Trim(arrStr(i)).Replace("'", "''") & "%'"
                        End If
                    End If
                Next
                Return IIf(IsNothing(tmpStr), "", tmpStr)
            Else
                Return ""
            End If
        ElseIf fl = 1 Then
            If s_MainString <> "" Then
                Dim arrStr() As String
                Dim i As Int32
                Dim tmpStr As String
                arrStr = Split(s_MainString, ",")
                For i = 0 To arrStr.Length - 1
                    If Trim(arrStr(i)) <> "" Then
                        If tmpStr = "" Then
                            tmpStr = "CANDIDATE_EXP.EmpName LIKE '" & Trim(arrStr(i)).Replace("'", "''") & "%'"
                        Else
                            tmpStr = tmpStr & " AND CANDIDATE_EXP.EmpName LIKE '" & Trim(arrStr(i)).Replace("'", "''") & "%'"
                        End If
                    End If
                Next
                Return IIf(IsNothing(tmpStr), "", tmpStr)
            Else
                Return ""
            End If
        Else
            fl = 0
        End If
    End Function
    ''' <summary>
    ''' Gives OR-joined substring tests on ResText, so any single term present is enough. Empty
    ''' input, or input with only blank terms, gives "".
    ''' </summary>
    Public Function ConvAnyWordString(ByVal s_MainString As String) As String
        If s_MainString <> "" Then
            Dim arrStr() As String
            Dim i As Int32
            Dim tmpStr As String
            arrStr = Split(s_MainString, ",")
            For i = 0 To arrStr.Length - 1
                If Trim(arrStr(i)) <> "" Then
                    If tmpStr = "" Then
                        tmpStr = "CANDIDATE_RESUME.ResText LIKE '%" & Trim(arrStr(i)).Replace("'", "''") & "%'"
                    Else
                        tmpStr = tmpStr & " OR CANDIDATE_RESUME.ResText LIKE '%" & Trim(arrStr(i)).Replace("'", "''") & "%'"
                    End If
                End If
            Next
            Return IIf(IsNothing(tmpStr), "", tmpStr)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Ticks the master-grid rows that belong to the vacancy. Column 1 (Essential in FillMaster's
    ''' layout) is first set to 0, then set to 1 on each row whose NAME display text equals a name
    ''' the query returns. Matching is by name, so master rows sharing a name are all ticked.
    ''' WhereCond, TableNM and JoinCode go into the SQL unchanged, and the view must already hold
    ''' FillMaster's columns.
    ''' </summary>
    Private Sub SetGridSelected(ByVal viewGrid As DevExpress.XtraGrid.Views.Grid.GridView, ByVal TableNM As String, ByVal WhereCond As String, ByVal JoinCode As String)
        Try
            Dim h As Integer
            Dim dr As FirebirdSql.Data.FirebirdClient.FbDataReader
            ' A qualification code can refer to either MiscMST or degreelevel, matching the DEGM
            ' list FillMaster builds from both tables. Both are therefore read under the same
            ' condition and combined with UNION ALL.
            If viewGrid.Name = "viewQualification" Then
                Qry = ""
                Qry = " SELECT MiscMST.Name FROM VACANCY_EDU inner JOIN MiscMST ON VACANCY_EDU.rqqualf = MiscMST.Code  WHERE " & WhereCond & "" & _
                    "  union all select degreelevel.degreelevel from VACANCY_EDU inner join degreelevel on  VACANCY_EDU.rqqualf = degreelevel.id where " & WhereCond & " "
            Else
                Qry = ""
                Qry = "SELECT MiscMST.Name FROM " & TableNM & " INNER JOIN MiscMST ON " & JoinCode & " = MiscMST.Code WHERE " & WhereCond & " "
            End If

            dr = MyCon.ExecuteReader(Qry)
            ' Clears every tick first, so only names returned by this query end up ticked.
            For h = 0 To viewGrid.RowCount
                viewGrid.SetRowCellValue(h, viewGrid.Columns(1), 0)
            Next
            With dr
                While .Read
                    If Not .IsDBNull(0) Then
                        For h = 0 To viewGrid.RowCount - 1
                            If viewGrid.GetRowCellDisplayText(h, viewGrid.Columns("Name".ToUpper())) = .Item(0).ToString() Then
                                If h <> -1 Then
                                    viewGrid.SetRowCellValue(h, viewGrid.Columns(1), 1)
                                End If
                            End If
                        Next
                    End If
                End While
            End With
            ' The reader is closed before the view is scrolled to the top and refreshed to show
            ' the new ticks.
            dr.Close()

            viewGrid.TopRowIndex = 0
            viewGrid.RefreshData()

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the search criteria, then loads the VACANCY row chosen by QueryString (RqPCode) and
    ''' QueryString2 (ClCode). Val turns each into a number, and non-numeric text becomes 0, so the
    ''' query stays numeric. posrole fills the keyword, requireskills the skills, minexpyr and
    ''' maxexpyr the experience range, and paypackg the maximum expected salary. If there are
    ''' several rows, the last one read wins. A failure only closes the reader and shows nothing.
    ''' </summary>
    Private Sub SetTextBoxValue()
        Me.txtKeyword.Text = ""
        ' Index 1 is the all-keywords mode in ShowEfferctOnKeywords, and rdoSkills is set to the
        ' same index.
        Me.rdoKeywords.SelectedIndex = 1
        Me.txtExpMin.Text = ""
        Me.txtExpMax.Text = ""
        Me.txtCurrentSalaryMin.Text = ""
        Me.txtCurrentSalaryMax.Text = ""
        Me.txtExpectedSalaryMin.Text = ""
        Me.txtExpectedSalayMax.Text = ""
        Me.rdoSkills.SelectedIndex = 1
        Me.txtExpMin.Text = ""
        Me.txtExpMax.Text = ""
        Dim dr As FirebirdSql.Data.FirebirdClient.FbDataReader
        Try
            Qry = ""
            Qry = "SELECT VACANCY.maxexpyr,VACANCY.minexpyr,VACANCY.posrole,VACANCY.requireskills,VACANCY.paypackg FROM VACANCY  Where RqPCode=" & Val(QueryString) & " and ClCode=" & Val(QueryString2) & ""
            dr = MyCon.ExecuteReader(Qry)
            With dr
                If .HasRows Then
                    While .Read
                        Me.txtKeyword.Text = (.Item("posrole".ToUpper())).ToString()
                        Me.txtSkill.Text = (.Item("requireskills".ToUpper())).ToString()
                        Me.txtExpMin.Text = (.Item("minexpyr".ToUpper())).ToString().ToString()
                        Me.txtExpMax.Text = (.Item("maxexpyr".ToUpper())).ToString().ToString()
                        Me.txtExpectedSalayMax.Text = (.Item("paypackg".ToUpper())).ToString()
                    End While
                End If
            End With
            ' A stored experience bound of 0 is shown as an empty box.
            If Me.txtExpMin.Text.Trim() = "0" Then
                Me.txtExpMin.Text = ""
            End If
            If Me.txtExpMax.Text.Trim() = "0" Then
                Me.txtExpMax.Text = ""
            End If
            dr.Close()
        Catch ex As Exception
            If dr IsNot Nothing Then dr.Close()
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Loads the list for Catcode into a ds table named after Catcode and binds it to grid. The
    ''' columns are NAME, ESSENTIAL and CODE, and ESSENTIAL starts at 0 and is shown through the rpt
    ''' check box. DEGM combines degreelevel rows with MiscMST DEGM rows. Any other category reads
    ''' MiscMST rows with flag 1, with quotes in Catcode doubled.
    ''' </summary>
    Private Sub FillMaster(ByVal Catcode As String, ByVal grid As DevExpress.XtraGrid.GridControl, ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal rpt As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit)
        Dim StrQry As String
        Try
            If Catcode = "DEGM" Then
                StrQry = "SELECT  degreelevel.degreelevel AS NAME,0 as Essential,degreelevel.id AS CODE FROM degreelevel UNION ALL  Select MISCMST.name,0 as Essential,MISCMST.code  from MiscMSt where catcode ='DEGM' and flag =1"

            Else
                StrQry = "Select NAME,0 as Essential,CODE from MiscMSt where catcode ='" & Replace(Catcode, "'", "''") & "' and flag =1"
            End If
            ' Each category reuses its own ds table, so reloading clears it instead of adding a
            ' duplicate table.
            If (ds.Tables.Contains(Catcode)) Then
                ds.Tables(Catcode).Clear()
            End If
            MyCon.FillDataset(ds, StrQry, Catcode)
            grid.DataSource = ds.Tables(Catcode)
            view.PopulateColumns(ds.Tables(Catcode))
            view.Columns("Essential".ToUpper()).ColumnEdit = rpt
            view.Columns("Essential".ToUpper()).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            view.Columns("Essential".ToUpper()).Caption = "Essential/Preferred"
            ' VisibleIndex -1 hides CODE from the user, while PrepareQueryFromGrid can still read
            ' it.
            view.Columns("CODE").VisibleIndex = -1
            view.OptionsBehavior.Editable = True
            view.OptionsView.ShowAutoFilterRow = True
            ' Every column is locked first and only ESSENTIAL is then unlocked, so reversing these
            ' steps would lock the check boxes too.
            For j As Int32 = 0 To view.Columns.Count - 1
                view.Columns(j).OptionsColumn.AllowEdit = False
            Next
            view.Columns("Essential".ToUpper()).OptionsColumn.AllowEdit = True
            ' Columns(0) is NAME because of the column order in both SELECTs.
            view.Columns(0).Width = 355
            view.Columns("Essential".ToUpper()).Width = 121
            view.Columns("Essential".ToUpper()).OptionsFilter.AllowAutoFilter = False
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    ''' <summary>
    ''' Both buttons set DialogResult to Cancel, which closes the modally shown form and returns
    ''' Cancel to its caller.
    ''' </summary>
    Private Sub cmdSearchCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearchCancel.Click, cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Each min/max pair is checked only when both boxes are filled. Val reads the leading number,
    ''' so "5 yrs" counts as 5 and non-numeric text as 0. Example: an expected salary minimum of
    ''' 50000 with a maximum of 40000 shows A214, focuses the maximum and skips the search.
    ''' SearchCandidate runs only after all three checks pass.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        If (Me.txtExpectedSalaryMin.Text.Trim() <> "") And (Me.txtExpectedSalayMax.Text.Trim() <> "") Then

            If Val(Me.txtExpectedSalaryMin.Text.Trim()) > Val(Me.txtExpectedSalayMax.Text.Trim()) Then

                MyCon.InformationMessage(Message("A214"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.txtExpectedSalayMax.Focus()
                Exit Sub
            End If
        End If

        If (Me.txtCurrentSalaryMin.Text.Trim() <> "") And (Me.txtCurrentSalaryMax.Text.Trim() <> "") Then

            If Val(Me.txtCurrentSalaryMin.Text.Trim()) > Val(Me.txtCurrentSalaryMax.Text.Trim()) Then

                MyCon.InformationMessage(Message("A214"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.txtCurrentSalaryMax.Focus()
                Exit Sub
            End If
        End If
        If (Me.txtExpMin.Text.Trim() <> "") And (Me.txtExpMax.Text.Trim() <> "") Then
            If Val(Me.txtExpMin.Text.Trim()) > Val(Me.txtExpMax.Text.Trim()) Then
                MyCon.InformationMessage(Message("A212"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.txtExpMax.Focus()
                Exit Sub
            End If
        End If

        SearchCandidate()
    End Sub
    ''' <summary>
    ''' Moves the selected search results into the shortlist. It does nothing when the grid is
    ''' empty, has no focused row or has no selection.
    ''' </summary>
    Private Sub cmdShortlist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShortlist.Click
        Try
            If (Me.viewSearchCandidate.RowCount <= 0) Then
                Exit Sub
            End If
            If (Me.viewSearchCandidate.FocusedRowHandle < 0) Then
                Exit Sub
            End If
            If (Me.viewSearchCandidate.SelectedRowsCount <= 0) Then
                Exit Sub
            End If
            Dim i, CurRow As Integer
            CurRow = Me.viewSearchCandidate.FocusedRowHandle
            For i = 0 To Me.viewSearchCandidate.RowCount - 1
                If Me.viewSearchCandidate.IsRowSelected(i) = True Then
                    ' ImportRow copies the row's values and row state into ShortlistRsl, and
                    ' AcceptChanges then marks the copies as unchanged.
                    Me.ds.Tables("ShortlistRsl").ImportRow(Me.viewSearchCandidate.GetDataRow(i))
                End If
            Next
            Me.ds.Tables("ShortlistRsl").AcceptChanges()
            ' Deleting from the last index down keeps the indexes of rows not yet visited valid.
            ' Going upward, each delete would shift later rows and skip one.
            For i = Me.viewSearchCandidate.RowCount - 1 To 0 Step -1
                If Me.viewSearchCandidate.IsRowSelected(i) = True Then
                    Me.viewSearchCandidate.DeleteRow(i)
                End If
            Next
            ' AcceptChanges commits the deletions, so the rows leave SearchRsl instead of staying
            ' there as Deleted.
            Me.ds.Tables("SearchRsl").AcceptChanges()
            ' Focus moves to the row above the old focus, so focused row 3 becomes 2. If the focus
            ' was row 0, it stays on row 0, which now holds the next remaining row.
            If CurRow > 0 Then
                Me.viewSearchCandidate.FocusedRowHandle = CurRow - 1
                Me.viewSearchCandidate.SelectRow(CurRow - 1)
            ElseIf CurRow = 0 Then
                Me.viewSearchCandidate.FocusedRowHandle = CurRow
                Me.viewSearchCandidate.SelectRow(CurRow)
            End If
            Me.viewSearchCandidate.Focus()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    Private Sub cmdShortlistRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShortlistRemove.Click
        ' The reverse of cmdShortlist_Click: the selected shortlist rows go back to the results.
        Try
            If (Me.viewShortlisted.RowCount <= 0) Then
                Exit Sub
            End If
            If (Me.viewShortlisted.FocusedRowHandle < 0) Then
                Exit Sub
            End If
            If (Me.viewShortlisted.SelectedRowsCount <= 0) Then
                Exit Sub
            End If
            Dim i, CurRow As Integer
            CurRow = Me.viewShortlisted.FocusedRowHandle
            For i = 0 To Me.viewShortlisted.RowCount - 1
                If Me.viewShortlisted.IsRowSelected(i) = True Then
                    ' SearchRsl must already exist in ds. Otherwise ds.Tables returns Nothing, and
                    ' the resulting exception is reported by the Catch.
                    Me.ds.Tables("SearchRsl").ImportRow(Me.viewShortlisted.GetDataRow(i))
                End If
            Next
            Me.ds.Tables("SearchRsl").AcceptChanges()
            For i = Me.viewShortlisted.RowCount - 1 To 0 Step -1
                If Me.viewShortlisted.IsRowSelected(i) = True Then
                    Me.viewShortlisted.DeleteRow(i)
                End If
            Next
            Me.ds.Tables("ShortlistRsl").AcceptChanges()
            If CurRow > 0 Then
                Me.viewShortlisted.FocusedRowHandle = CurRow - 1
                Me.viewShortlisted.SelectRow(CurRow - 1)
            ElseIf CurRow = 0 Then
                Me.viewShortlisted.FocusedRowHandle = CurRow
                Me.viewShortlisted.SelectRow(CurRow)
            End If
            Me.viewShortlisted.Focus()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    Private Sub cmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        ' The criteria as Load set them from the vacancy.
        SetTextBoxValue()
        ' QueryString goes into each condition as raw text, while SetTextBoxValue passes it
        ' through Val. The five calls re-tick qualification, subject, industry type, location and
        ' position level, the last one read straight from VACANCY.rqlevel.
        SetGridSelected(viewQualification, "VACANCY_EDU", "VACANCY_EDU.rqPCode=" & MainModule.QueryString & "", "VACANCY_EDU.rqqualf")
        SetGridSelected(viewMajorSubject, "VACANCY_SUB", "VACANCY_SUB.rqPCode=" & MainModule.QueryString & "", "VACANCY_SUB.rqsubject")
        SetGridSelected(viewIndustryType, "VACANCY_INDTYPE", "VACANCY_INDTYPE.rqPCode=" & MainModule.QueryString & "", "VACANCY_INDTYPE.rqindutype")
        SetGridSelected(viewLocation, "VACANCY_LOC", "VACANCY_LOC.rqPCode=" & MainModule.QueryString & "", "VACANCY_LOC.rqlocpref")
        SetGridSelected(gvPosLvl, "VACANCY", "VACANCY.rqPCode=" & MainModule.QueryString & "", "VACANCY.rqlevel")
    End Sub
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' With an empty shortlist, message A133 is shown, nothing is written and the form
            ' stays open.
            If Me.ds.Tables("ShortlistRsl").Rows.Count <= 0 Then
                MyCon.InformationMessage(Message("A133"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Exit Sub
            End If
            ' Each candidate of the shortlist pane is inserted for this vacancy (QueryString) and
            ' client (QueryString2) unless already shortlisted for it, as first-stage status 1.
            For Each dr As DataRow In Me.ds.Tables("ShortlistRsl").Rows
                ' MERGE with RDB$DATABASE, Firebird's one-row system table, as its source performs
                ' an insert-if-absent per statement. An existing SHORTLISTED row with the same
                ' RQCLCODE and CNTCODE prevents the insert. New rows get today's CURRENT_DATE and
                ' JOINFLAG 0.
                Dim cmd As New FirebirdSql.Data.FirebirdClient.FbCommand("MERGE INTO SHORTLISTED USING RDB$DATABASE ON RQCLCODE = @RQCLCODE AND CNTCODE = @CNTCODE WHEN NOT MATCHED THEN INSERT (TRNNO,CLCODE,RQCLCODE,CNTCODE,CURSTATUS,SLDATE,JOINFLAG) VALUES (@TRNNO,@CLCODE,@RQCLCODE,@CNTCODE,1,CURRENT_DATE,0)", MyCon.mConnection)
                ' MyCon.GetMaximumFromDatabase supplies TRNNO and is called again for each row,
                ' after the previous row's statement has executed.
                cmd.Parameters.Add("@TRNNO", MyCon.GetMaximumFromDatabase("SHORTLISTED", "TRNNO"))
                cmd.Parameters.Add("@CLCODE", Val(QueryString2))
                cmd.Parameters.Add("@RQCLCODE", Val(QueryString))
                cmd.Parameters.Add("@CNTCODE", dr.Item("CODE"))
                ' Each row's statement runs as soon as it is built. If one fails, the Catch
                ' reports it, the rows before it have already been executed, and the form stays
                ' open.
                cmd.ExecuteNonQuery()
            Next
            ' ChangeInVacancy is set before DialogResult OK closes the form, so the caller sees
            ' both.
            ChangeInVacancy = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
End Class
