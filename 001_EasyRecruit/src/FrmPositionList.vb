' Shows the active vacancies in one grid and, for the focused vacancy, the candidates shortlisted
' against it in a second grid, both filled by SQL into the shared DataSet ds. Focusing or clicking
' a vacancy row reloads the shortlist and then recomputes the toolbar in ButEnablePosition.
' Toolbar items open dialogs to add, edit, match, schedule and decide. They reload the grids when
' a dialog returns OK. Print mode disables the grids and shows a panel whose Preview filters the
' loaded shortlist by status code and builds one of two reports. The check-box handlers and the
' popup menu write candidate status changes straight to the database.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Filtering
Imports System.IO
Partial Public Class FrmPositionList
    Inherits DevExpress.XtraEditors.XtraUserControl
    ''' <summary>
    ''' Shared SQL text buffer for several methods. ShowShortListedGrid and BarStaticItem2_ItemClick
    ''' declare a local str that hides it.
    ''' </summary>
    Dim str As String
    ''' <summary>
    ''' Holds the "Position", "Shortlist" and "Header" tables. The preview code reads "Shortlist"
    ''' from here, so it depends on ShowShortListedGrid having run.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Set by viewPosition_MouseUp and read by viewPosition_DoubleClick. A double-click opens the
    ''' editor when the preceding mouse-up landed on a cell or a row indicator.
    ''' </summary>
    Dim EditOpen As Boolean

    ''' <summary>
    ''' Applies security and grid options before any data is loaded. The double-click handler is
    ''' attached here because viewPosition_DoubleClick has no Handles clause.
    ''' </summary>
    Sub New()
        InitializeComponent()
        Call IntializeSecurity(Me, True, "Position List")
        Call GridPropery(viewPosition)
        Call GridPropery(viewShortlisted)
        ' Without this line, double-clicking a vacancy would not reach barEdit_ItemClick.
        AddHandler viewPosition.DoubleClick, AddressOf viewPosition_DoubleClick
    End Sub

#Region "  METHODS  "

    ''' <summary>
    ''' Loads vacancies with DFLAG = 1, highest RQPCODE first. The left joins keep vacancies that
    ''' have no contact, client or location; those columns come back null. The PositionLevel join
    ''' adds no selected column. Any exception is swallowed, so a failed load leaves the grid and
    ''' barPrint as they were.
    ''' </summary>
    Private Sub ShowPositionGrid()
        Try
            str = ""
            str = " SELECT VACANCY.RQPCODE, VACANCY.CLCODE,CLIENT.CLNAME,CONTACTMASTER.FNAME,VACANCY.RQPOSITION, VACANCY.NOOFPOS, PosLoc.NAME, VACANCY.POSSTATUS " & _
                  " FROM VACANCY " & _
                  " left outer join contactmaster on VACANCY.contactid = contactmaster.cid " & _
                  " left OUTER JOIN " & _
                  " CLIENT ON VACANCY.CLCODE = CLIENT.CLCODE " & _
                  " left OUTER JOIN " & _
                  " MISCMST PositionLevel ON VACANCY.RQLEVEL = PositionLevel.CODE " & _
                  " left OUTER JOIN " & _
                  " MISCMST PosLoc ON VACANCY.RQPOSLOC = PosLoc.CODE " & _
                 " WHERE(VACANCY.DFLAG = 1) order by VACANCY.RQPCODE desc"

            ' Clearing keeps the same bound table and makes the refill start from an empty table
            ' rather than the previous rows.
            If ds.Tables.Contains("Position") Then
                ds.Tables("Position").Clear()
            End If
            MyCon.FillDataset(ds, str, "Position")
            grdPosition.DataSource = ds.Tables("Position").DefaultView
            ' PopulateColumns rebuilds the columns from the table's fields and resets captions, so
            ' the captions are assigned after it.
            viewPosition.PopulateColumns(ds.Tables("Position"))

            viewPosition.Columns("CLNAME").Caption = "Client Name"
            viewPosition.Columns("RQPOSITION").Caption = "Job Title"
            viewPosition.Columns("FNAME").Caption = "Contact Person"
            viewPosition.Columns("NOOFPOS").Caption = "No of Vacancies"
            viewPosition.Columns("NAME").Caption = "Location"
            viewPosition.Columns("POSSTATUS").Caption = "Status"

            ' VisibleIndex -1 hides the key columns but keeps them readable through
            ' GetRowCellValue. Every handler that needs RQPCODE or CLCODE reads them that way.
            viewPosition.Columns("RQPCODE").VisibleIndex = -1
            viewPosition.Columns("CLCODE").VisibleIndex = -1
            viewPosition.BestFitColumns()
            ' Set after BestFitColumns so the best fit does not override this fixed width.
            viewPosition.Columns("NOOFPOS").Width = 100
            viewPosition.OptionsBehavior.Editable = False
            viewPosition.RefreshData()
            ' Printing reads the focused vacancy row, so the print item is disabled when the list
            ' is empty.
            If viewPosition.RowCount <= 0 Then
                barPrint.Enabled = False
            Else
                barPrint.Enabled = True
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Reloads the shortlist for the focused vacancy. On the filter row it leaves the grid
    ''' untouched. With no focused row (handle below 0) it unbinds the grid. Errors are reported in
    ''' a message box, unlike ShowPositionGrid.
    ''' </summary>
    Private Sub ShowShortListedGrid()
        Try


            If viewPosition.IsFilterRow(viewPosition.FocusedRowHandle) Then
                Exit Sub
            End If

            If viewPosition.FocusedRowHandle < 0 Then
                grdShortlisted.DataSource = Nothing
                Exit Sub
            End If
            Dim rqpcode As Integer
            ' Field names are uppercase, so the lookup key is upper-cased. A missing cell value
            ' makes the query use -11 instead of the vacancy code.
            If IsNothing(viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns("RqPCode".ToUpper))) Then
                rqpcode = -11
            Else
                ' Assignment to Integer relies on implicit conversion. A value that cannot
                ' convert, such as DBNull, lands in the Catch and its message is shown.
                rqpcode = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns("RqPCode".ToUpper))
            End If
            Dim str As String = ""

            ' Returns one row per SHORTLISTED entry for the vacancy. The CASE turns curstatus
            ' codes into text, and codes it does not list give a null status. The raw CURSTATUS is
            ' also kept so the preview can filter on it. PHONE joins only non-empty parts; for
            ' example, HPHONE1 "123", OPHONE1 "" and MOBILE1 "456" give "Ph(R): 123 Mob: 456".
            ' ADDRESS joins the address lines, city and state with commas.
            str = "SELECT CANDIDATE.CNTCODE AS CODE, CANDIDATE.PREFIX || ' ' || CANDIDATE.FNAME ||' '|| CANDIDATE.LNAME AS CNAME, CITY.NAME AS CITY, " & _
                  " STATE.NAME AS STATE, CANDIDATE.EMAIL1, CANDIDATE.MNAME, CANDIDATE.TOTEXPYR, CANDIDATE.EXPCTC, case when SHORTLISTED.curstatus = 1 then 'First Interview Shortlisted' when SHORTLISTED.curstatus = 7 then 'Third Interview Shortlisted' " & _
                  " when SHORTLISTED.curstatus = 2 then 'Second Interview Shortlisted' " & _
                  " when SHORTLISTED.curstatus = 3 then 'Final Interview Shortlisted' " & _
                  " when SHORTLISTED.curstatus = 4 then 'Selected'" & _
                  " when SHORTLISTED.curstatus = 41 then 'Placed'" & _
                  "when SHORTLISTED.curstatus = 5 then 'Rejected'" & _
                  " when SHORTLISTED.curstatus = 61 then 'Not appeared in First Interview'" & _
                  " when SHORTLISTED.curstatus = 11 then 'First Interview Pending' " & _
                  " when SHORTLISTED.curstatus = 62 then 'Not appeared in Second Interview'" & _
                  " when SHORTLISTED.curstatus = 64 then 'Not appeared in Third Interview' " & _
                  " when SHORTLISTED.curstatus = 63 then 'Not appeared in Final Interview' " & _
                  " when SHORTLISTED.curstatus = 71 then 'Pending third interview'" & _
                  " when SHORTLISTED.curstatus = 21 then 'Pending second interview'" & _
                  " when SHORTLISTED.curstatus = 31 then 'Pending final interview'" & _
                  "end as status " & _
                  " ,CANDIDATE.RECDATE,SHORTLISTED.curstatus, " & _
                  " case when CANDIDATE.HPHONE1 <>'' then 'Ph(R): ' || CANDIDATE.HPHONE1 || ' ' else '' end || " & _
                  "case when CANDIDATE.OPHONE1 <>'' then 'Ph(O): ' || CANDIDATE.OPHONE1 || ' ' else '' end || " & _
                  "case when CANDIDATE.MOBILE1 <>'' then 'Mob: ' || CANDIDATE.MOBILE1  else '' end AS PHONE, " & _
                  " CANDIDATE.CADD1 || case when CANDIDATE.CADD2<>'' then  ', ' || CANDIDATE.CADD2  else '' end || " & _
                  "case when CANDIDATE.CADD3 <>'' then  ', ' || CANDIDATE.CADD3 || ', ' else ', ' end || CITY.NAME || ', ' || STATE.NAME AS ADDRESS  " & _
                  " FROM SHORTLISTED left outer join CANDIDATE " & _
                  " on SHORTLISTED.cntcode = CANDIDATE.cntcode left outer join MISCMST CITY ON CANDIDATE.CCITY = CITY.CODE LEFT OUTER JOIN MISCMST STATE ON CANDIDATE.CSTATE = STATE.CODE " & _
                   "WHERE (SHORTLISTED.RqClCode = " & rqpcode & ") ORDER BY CANDIDATE.CntCode"
            ' The old table is dropped rather than just cleared, so the refill builds a fresh
            ' table from this query's columns.
            If ds.Tables.Contains("Shortlist") Then
                ds.Tables("Shortlist").Clear()
                ds.Tables.Remove("Shortlist")
            End If
            MyCon.FillDataset(ds, str, "Shortlist")
            grdShortlisted.DataSource = ds.Tables("Shortlist").DefaultView
            ' Column filters are cleared before the columns are regenerated, so no filter from the
            ' previous vacancy carries over.
            viewShortlisted.ClearColumnsFilter()
            viewShortlisted.PopulateColumns(ds.Tables("Shortlist"))
            viewShortlisted.BestFitColumns()
            ' Captions and widths are set after BestFitColumns so these explicit values win.
            ' EMAIL1 is sized twice, and the later 110 is the width that stays.
            viewShortlisted.Columns("CODE").Caption = "Code"
            viewShortlisted.Columns("CODE").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
            viewShortlisted.Columns("CODE").Width = 40
            viewShortlisted.Columns("CNAME").Width = 100
            viewShortlisted.Columns("CNAME".ToUpper).Caption = "Name"
            viewShortlisted.Columns("EMAIL1").Width = 140
            viewShortlisted.Columns("CITY").Caption = "City"
            viewShortlisted.Columns("CITY").Width = 60
            viewShortlisted.Columns("STATE").Caption = "State/County"
            viewShortlisted.Columns("STATE").Width = 80
            viewShortlisted.Columns("EMAIL1").Caption = "Email"
            viewShortlisted.Columns("EMAIL1").Width = 110
            viewShortlisted.Columns("MNAME").Caption = "Skills/Expertise Area"
            viewShortlisted.Columns("MNAME").Width = 110
            viewShortlisted.Columns("TOTEXPYR").Caption = "Total Exp."
            viewShortlisted.Columns("TOTEXPYR").Width = 50
            viewShortlisted.Columns("EXPCTC").Caption = "Expected Rate/Salary"
            viewShortlisted.Columns("EXPCTC").Width = 80
            viewShortlisted.Columns("STATUS").Caption = "Status"
            viewShortlisted.Columns("STATUS").Width = 130
            viewShortlisted.Columns("RECDATE").Caption = "Reg. Date"
            viewShortlisted.Columns("RECDATE").Width = 80
            ' Dates use the shared DateFormat pattern. Filtering by DisplayText matches what the
            ' user sees rather than the underlying DateTime.
            viewShortlisted.Columns("RECDATE").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            viewShortlisted.Columns("RECDATE").DisplayFormat.FormatString = DateFormat
            viewShortlisted.Columns("RECDATE").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
            ' These columns are hidden but stay in the table. The preview reads CURSTATUS and
            ' PHONE or ADDRESS from it, and ButEnablePosition reads status cells.
            viewShortlisted.Columns("curstatus".ToUpper).VisibleIndex = -1
            viewShortlisted.Columns("PHONE".ToUpper).VisibleIndex = -1
            viewShortlisted.Columns("ADDRESS".ToUpper).VisibleIndex = -1
            viewShortlisted.OptionsBehavior.Editable = False
            viewShortlisted.RefreshData()


        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    ''' <summary>
    ''' Computes toolbar state after a vacancy is focused. Add, edit and delete are turned on.
    ''' Matching and decision are off when POSSTATUS is "Closed". Scheduling and decision then
    ''' depend on the shortlist rows.
    ''' </summary>
    Private Sub ButEnablePosition()

        barAdd.Enabled = True
        barEdit.Enabled = True
        barDelete.Enabled = True
        If viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "POSSTATUS") = "Closed" Then
            barMatchCand.Enabled = False
            bardecision1.Enabled = False

        Else
            barMatchCand.Enabled = True
            bardecision1.Enabled = True

        End If
        ' An empty shortlist turns off scheduling and decision. Otherwise decision copies the
        ' matching state, so a closed vacancy keeps decision off even when it has candidates.
        If viewShortlisted.RowCount <= 0 Then
            barInter.Enabled = False
            bardecision1.Enabled = False
        Else
            barInter.Enabled = True
            bardecision1.Enabled = barMatchCand.Enabled
        End If

        'Such Type of Code is related with grid, it will be dependent on grid Data

        If viewShortlisted.RowCount > 0 Then
            ' Counts the rows whose status cell equals 1.
            Dim I, J As Integer
            Dim CountDecision As Integer = 0
            J = 0
            For I = J To viewShortlisted.RowCount - 1
                ' The field is CURSTATUS, and the grid matches field names with case, so
                ' Columns("CurStatus") is Nothing: no row counts and scheduling and decision stay on.
                If viewShortlisted.GetRowCellValue(I, viewShortlisted.Columns("CurStatus")) = 1 Then
                    CountDecision += 1
                End If
            Next
            ' Equality means every row counted. For example, three rows with a count of 3 turn off
            ' both scheduling and decision.
            If CountDecision = viewShortlisted.RowCount Then
                barInter.Enabled = False
                bardecision1.Enabled = False
            End If

            ' With one row, this is the same test as the count check above, applied directly to
            ' row 0.
            If viewShortlisted.RowCount = 1 And viewShortlisted.GetRowCellValue(0, viewShortlisted.Columns("CurStatus")) = 1 Then
                barInter.Enabled = False
                bardecision1.Enabled = False

            ElseIf viewShortlisted.RowCount > 1 Then
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs when focus moves to the shortlist grid and disables every vacancy-level item except
    ''' print. The next vacancy click restores them through ButEnablePosition.
    ''' </summary>
    Private Sub ButEnableShortlisted()
        barAdd.Enabled = False
        barEdit.Enabled = False
        barDelete.Enabled = False
        barMatchCand.Enabled = False
        barInter.Enabled = False
        bardecision1.Enabled = False
    End Sub

    ''' <summary>
    ''' Called once during Load. For each shortlist row whose status cell is 1, it sets the FLAG and
    ''' REJECTED/UNDOREJECTED cells to 1.
    ''' </summary>
    Private Sub RejectedByClient()
        Dim I, J As Integer
        J = 0
        For I = J To viewShortlisted.RowCount - 1
            If viewShortlisted.GetRowCellValue(I, viewShortlisted.Columns("CurStatus".ToUpper)) = 1 Then
                viewShortlisted.SetRowCellValue(I, viewShortlisted.Columns("Flag".ToUpper), 1)
                viewShortlisted.SetRowCellValue(I, viewShortlisted.Columns("Rejected/UndoRejected".ToUpper), 1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes CurStatus 1 to both SHORTLISTED and SL03CandST for the focused candidate's code and
    ''' the focused vacancy's CLCODE and RQPCODE. The keys are concatenated unquoted, so they are
    ''' treated as numbers. The two updates run one after the other; if the second fails, the first
    ''' stays written. Any exception is swallowed.
    ''' </summary>
    Private Sub RejectByClientCandidate()
        Try

            str = ""
            str = "Update SHORTLISTED set CurStatus=" & 1 & " Where  Cntcode=" & viewShortlisted.GetRowCellValue(viewShortlisted.FocusedRowHandle, viewShortlisted.Columns("Code".ToUpper)) & " and ClCode=" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "ClCode".ToUpper) & " and RqClCode=" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper) & ""
            MyCon.ExecuteNonQuery(str)
            str = ""
            str = "Update SL03CandST set CurStatus=" & 1 & " Where  Cntcode=" & viewShortlisted.GetRowCellValue(viewShortlisted.FocusedRowHandle, viewShortlisted.Columns("Code".ToUpper)) & " and ClCode=" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "ClCode".ToUpper) & " and RqClCode=" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper) & ""
            MyCon.ExecuteNonQuery(str)
            ' The toolbar is disabled afterwards, as if the shortlist row had been clicked.
            ButEnableShortlisted()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirror of RejectByClientCandidate that writes CurStatus 0 to the same two tables with the
    ''' same keys. Failures are swallowed here as well.
    ''' </summary>
    Private Sub UnRejectByClientCandidate()
        Try

            str = ""
            str = "Update SHORTLISTED set CurStatus=" & 0 & " Where  Cntcode=" & viewShortlisted.GetRowCellValue(viewShortlisted.FocusedRowHandle, viewShortlisted.Columns("Code".ToUpper)) & " and ClCode=" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "ClCode".ToUpper) & " and RqClCode=" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper) & ""
            MyCon.ExecuteNonQuery(str)
            str = ""
            str = "Update SL03CandST set CurStatus=" & 0 & " Where  Cntcode=" & viewShortlisted.GetRowCellValue(viewShortlisted.FocusedRowHandle, viewShortlisted.Columns("Code".ToUpper)) & " and ClCode=" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "ClCode".ToUpper) & " and RqClCode=" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper) & ""
            MyCon.ExecuteNonQuery(str)
            ButEnableShortlisted()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks the main form to close this control, identified by its Name.
    ''' </summary>
    Private Sub TitleBar_CloseClick()
        Mainfrm.CloseControl(Me.Name.ToString)
    End Sub

    ''' <summary>
    ''' Order matters here. The vacancy grid must be filled before the shortlist, because
    ''' ShowShortListedGrid reads the focused vacancy row. The toolbar is computed last from both
    ''' grids.
    ''' </summary>
    Private Sub FrmPositionList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call optimizeMemory()
        Call ShowPositionGrid()
        ' When there are no vacancies, the focused handle is negative, so this call unbinds the
        ' shortlist grid.
        If viewPosition.RowCount <= 0 Then
            Call ShowShortListedGrid()
        End If
        Call RejectedByClient()
        viewPosition.Focus()
        ' Grid options are applied again now that the data is loaded; the constructor applied them
        ' before any columns existed.
        Call GridPropery(viewPosition)
        Call GridPropery(viewShortlisted)
        viewPosition.Focus()
        ' Loads the shortlist for whichever vacancy row is focused after the fill.
        Call ShowShortListedGrid()
        Call ButEnablePosition()
    End Sub

    ''' <summary>
    ''' Makes a view read-only and sortable, and hides grouping, column moving, the filter UI,
    ''' detail buttons and the row indicator. The Show methods set Editable again after
    ''' PopulateColumns.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = True
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsSelection.EnableAppearanceFocusedCell = False
        GView.OptionsView.ShowDetailButtons = False
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False
        Call SetGridColors(GView)
        GView.OptionsBehavior.Editable = False
    End Sub


#End Region

    ''' <summary>
    ''' Routes focus changes into the click path. Keyboard navigation and code that sets
    ''' FocusedRowHandle, such as barrefresh, then also reload the shortlist and the toolbar.
    ''' </summary>
    Private Sub viewPosition_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewPosition.FocusedRowChanged
        viewPosition_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' The shortlist is reloaded before the toolbar is computed, because ButEnablePosition reads
    ''' the shortlist row count and cells.
    ''' </summary>
    Private Sub viewPosition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewPosition.Click
        If viewPosition.IsFilterRow(viewPosition.FocusedRowHandle) Then
            Exit Sub
        End If


        Call ShowShortListedGrid()
        Call ButEnablePosition()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ShowShortListedGrid()
    End Sub
    ''' <summary>
    ''' Filters the loaded shortlist by the status picked in cmbIntStatus, then fills and previews a
    ''' report for the focused vacancy. Each label maps to the same curstatus code that the
    ''' shortlist query's CASE uses. "All Candidates", or any unmatched text, leaves RowFilter
    ''' empty, so every loaded row is printed.
    ''' </summary>
    Private Sub cmdPreview_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Try
            Dim DsFilter As New DataView(ds.Tables("Shortlist"))
            If cmbIntStatus.Text = "Short Listed (1st Interview)" Then
                ' DataTable column lookup falls back to case-insensitive matching, so [curstatus]
                ' finds the CURSTATUS column.
                DsFilter.RowFilter = "[curstatus] = 1"
            ElseIf cmbIntStatus.Text = "Decision Pending (1st Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 11"
            ElseIf cmbIntStatus.Text = "Short Listed (2nd Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 2"
            ElseIf cmbIntStatus.Text = "Decision Pending (2nd Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 21"
            ElseIf cmbIntStatus.Text = "Short Listed (3rd Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 7"
            ElseIf cmbIntStatus.Text = "Decision Pending (3rd Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 71"
            ElseIf cmbIntStatus.Text = "Short Listed (Final Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 3"
            ElseIf cmbIntStatus.Text = "Decision Pending (Final Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 31"
            ElseIf cmbIntStatus.Text = "Selected" Then
                DsFilter.RowFilter = "[curstatus] = 4"
            ElseIf cmbIntStatus.Text = "Rejected" Then
                DsFilter.RowFilter = "[curstatus] = 5"
            ElseIf cmbIntStatus.Text = "Placed" Then
                DsFilter.RowFilter = "[curstatus] = 41"
            ElseIf cmbIntStatus.Text = "Not Appeared (1st Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 61"
            ElseIf cmbIntStatus.Text = "Not Appeared (2nd Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 62"
            ElseIf cmbIntStatus.Text = "Not Appeared (Final Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 63"
            ElseIf cmbIntStatus.Text = "Not Appeared (3rd Interview)" Then
                DsFilter.RowFilter = "[curstatus] = 64"
            ElseIf cmbIntStatus.Text = "All Candidates" Then
            End If
            ' The checked box picks the report that prints contact details, using ADDRESS and
            ' PHONE. The unchecked box picks the variant that prints city, state and expected
            ' salary.
            If Chkcontactdetail.Checked = True Then


                Dim Report As New rptPositionList

                ' Header labels come from the focused vacancy row; xrPositionLevel receives the
                ' POSSTATUS value.
                Report.xrClientName.Text = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "CLNAME".ToUpper)
                Report.xrPositionLevel.Text = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns("POSSTATUS".ToUpper))
                Report.xrPositionTitle.Text = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns("RQPOSITION".ToUpper))
                Report.xrNoOfPositon.Text = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns("NOOFPOS".ToUpper))
                Report.lbTitle.Text = cmbIntStatus.Text
                Report.DataSource = DsFilter
                Report.DataMember = "Shortlist"
                Report.xrCandidateName.DataBindings.Add("Text", DsFilter, "Shortlist.CNAME")
                Report.xrCode.DataBindings.Add("Text", DsFilter, "Shortlist.CODE")
                Report.xrCity.DataBindings.Add("Text", DsFilter, "Shortlist.ADDRESS")
                Report.XrEmail.DataBindings.Add("Text", DsFilter, "Shortlist.EMAIL1")
                Report.XrSkillsExp.DataBindings.Add("Text", DsFilter, "Shortlist.MNAME")
                Report.XrTotex.DataBindings.Add("Text", DsFilter, "Shortlist.TOTEXPYR")
                ' The format string is built around DateFormat; for example, a pattern of
                ' dd/MM/yyyy gives "{0:dd/MM/yyyy}".
                Report.XrRegDate.DataBindings.Add("Text", DsFilter, "Shortlist.RECDATE", "{0:" & DateFormat & "}")
                Report.XrPhone.DataBindings.Add("Text", DsFilter, "Shortlist.PHONE")
                ' The header settings are re-read from reportheader on every preview, so edits to
                ' that table show up in the next report.
                If (ds.Tables.Contains("Header")) Then
                    ds.Tables("Header").Clear()
                End If
                MyCon.FillDataset(ds, "select * from reportheader", "Header")
                If (ds.Tables("Header").Rows.Count > 0) Then
                    ' FLAG 0 hides both header panels. FLAG 1 shows the fixed-image panel. FLAG 2
                    ' shows the custom panel with its image and two title lines. Any other value
                    ' leaves the panels as the report defines them. Only row 0 of reportheader is
                    ' read.
                    If (ds.Tables("Header").Rows(0).Item("FLAG") = 0) Then
                        Report.xrPanCustom.Visible = False
                        Report.XrPanFix.Visible = False
                    ElseIf (ds.Tables("Header").Rows(0).Item("FLAG") = 1) Then
                        Report.xrPanCustom.Visible = False

                        Report.XrPanFix.Visible = True
                        Dim bImage() As Byte
                        Dim mstream As System.IO.MemoryStream
                        ' A null image column cannot be cast to Byte(), so the exception goes to
                        ' the Catch and no preview opens. An empty array is caught below and shows
                        ' no image.
                        bImage = CType(ds.Tables("Header").Rows(0).Item("IMGFIX"), Byte())
                        mstream = New System.IO.MemoryStream(bImage)
                        If bImage.Length = 0 Then
                            Report.xrPicFix.Image = Nothing
                        Else
                            ' An image loaded by Image.FromStream needs its stream kept open for
                            ' as long as the image is used, so mstream is not closed here.
                            Report.xrPicFix.Image = System.Drawing.Image.FromStream(mstream)

                        End If
                    ElseIf (ds.Tables("Header").Rows(0).Item("FLAG") = 2) Then
                        Report.xrPanCustom.Visible = True
                        Report.XrPanFix.Visible = False
                        Dim bImage() As Byte
                        Dim mstream As System.IO.MemoryStream
                        bImage = CType(ds.Tables("Header").Rows(0).Item("IMGCUSTOM"), Byte())
                        mstream = New System.IO.MemoryStream(bImage)
                        If bImage.Length = 0 Then
                            Report.xrPicCustom.Image = Nothing
                        Else
                            Report.xrPicCustom.Image = System.Drawing.Image.FromStream(mstream)
                        End If
                        ' The title columns are assigned straight to the labels; a DBNull value
                        ' here also ends in the Catch.
                        Report.xrlblT1.Text = ds.Tables("Header").Rows(0).Item("TITLE1")
                        Report.xrlblT2.Text = ds.Tables("Header").Rows(0).Item("TITLE2")
                    End If
                End If


                ' Opens a modal preview; the report object is not reused after it closes.
                Report.ShowPreviewDialog()
            ElseIf Chkcontactdetail.Checked = False Then
                ' Same steps as the contact-detail branch, using a report that omits email and
                ' phone.
                Dim Report As New rptPositionListExclude

                Report.xrClientName.Text = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "CLNAME".ToUpper)
                Report.xrPositionLevel.Text = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns("POSSTATUS".ToUpper))
                Report.xrPositionTitle.Text = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns("RQPOSITION".ToUpper))
                Report.xrNoOfPositon.Text = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns("NOOFPOS".ToUpper))
                Report.lbTitle.Text = cmbIntStatus.Text
                Report.DataSource = DsFilter
                Report.DataMember = "Shortlist"
                Report.xrCandidateName.DataBindings.Add("Text", DsFilter, "Shortlist.CNAME")
                Report.xrCode.DataBindings.Add("Text", DsFilter, "Shortlist.CODE")
                ' This report binds CITY and STATE separately and adds EXPCTC, instead of the
                ' combined ADDRESS and PHONE fields.
                Report.xrCity.DataBindings.Add("Text", DsFilter, "Shortlist.CITY")
                Report.xrstateCountry.DataBindings.Add("Text", DsFilter, "Shortlist.STATE")
                Report.XrExpectedSalary.DataBindings.Add("Text", DsFilter, "Shortlist.EXPCTC")
                Report.XrSkillsExp.DataBindings.Add("Text", DsFilter, "Shortlist.MNAME")
                Report.XrTotex.DataBindings.Add("Text", DsFilter, "Shortlist.TOTEXPYR")
                Report.XrRegDate.DataBindings.Add("Text", DsFilter, "Shortlist.RECDATE", "{0:" & DateFormat & "}")
                If (ds.Tables.Contains("Header")) Then
                    ds.Tables("Header").Clear()
                End If
                ' The header handling here is the same as in the contact-detail branch.
                MyCon.FillDataset(ds, "select * from reportheader", "Header")
                If (ds.Tables("Header").Rows.Count > 0) Then
                    If (ds.Tables("Header").Rows(0).Item("FLAG") = 0) Then
                        Report.xrPanCustom.Visible = False
                        Report.XrPanFix.Visible = False
                    ElseIf (ds.Tables("Header").Rows(0).Item("FLAG") = 1) Then
                        Report.xrPanCustom.Visible = False

                        Report.XrPanFix.Visible = True
                        Dim bImage() As Byte
                        Dim mstream As System.IO.MemoryStream
                        bImage = CType(ds.Tables("Header").Rows(0).Item("IMGFIX"), Byte())
                        mstream = New System.IO.MemoryStream(bImage)
                        If bImage.Length = 0 Then
                            Report.xrPicFix.Image = Nothing
                        Else
                            Report.xrPicFix.Image = System.Drawing.Image.FromStream(mstream)

                        End If
                    ElseIf (ds.Tables("Header").Rows(0).Item("FLAG") = 2) Then
                        Report.xrPanCustom.Visible = True
                        Report.XrPanFix.Visible = False
                        Dim bImage() As Byte
                        Dim mstream As System.IO.MemoryStream
                        bImage = CType(ds.Tables("Header").Rows(0).Item("IMGCUSTOM"), Byte())
                        mstream = New System.IO.MemoryStream(bImage)
                        If bImage.Length = 0 Then
                            Report.xrPicCustom.Image = Nothing
                        Else
                            Report.xrPicCustom.Image = System.Drawing.Image.FromStream(mstream)
                        End If
                        Report.xrlblT1.Text = ds.Tables("Header").Rows(0).Item("TITLE1")
                        Report.xrlblT2.Text = ds.Tables("Header").Rows(0).Item("TITLE2")
                    End If
                End If


                Report.ShowPreviewDialog()
            End If
        Catch ex As Exception
            ' Any failure while building the report is shown to the user, and no preview opens.
            MsgBox(ex.Message)
        End Try

    End Sub


#Region "  Command buttons events :  "

    ''' <summary>
    ''' Leaves print mode by re-enabling the grids and every toolbar item, then reloading both
    ''' grids. ButEnablePosition is not called, so matching and decision stay on for a closed
    ''' vacancy until the next row click. ShowPositionGrid still recomputes barPrint.
    ''' </summary>
    Private Sub cmdCancelPreview_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelPreview.Click
        grpShortlisted.Enabled = True
        grdPosition.Enabled = True
        barAdd.Enabled = True
        barDelete.Enabled = True
        barEdit.Enabled = True
        barInter.Enabled = True
        bardecision1.Enabled = True
        barMatchCand.Enabled = True
        barPrint.Enabled = True
        grpPrint.Visible = False
        Call ShowPositionGrid()
        Call ShowShortListedGrid()
    End Sub

#End Region

    ''' <summary>
    ''' Opens the entry form for a new vacancy with QueryString and QueryString1 set to 0, whereas
    ''' barEdit sets them to the focused row's keys. On OK, the grid is reloaded and the cursor is
    ''' moved to the RQPCODE equal to GetMaximumFromDatabase's result minus one.
    ''' </summary>
    Private Sub barAdd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAdd.ItemClick
        Dim frm As New FrmERPositonEntry
        Try
            QueryString = 0
            QueryString1 = 0
            frm.Text = "New - Vacancy"
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Call ShowPositionGrid()
                SetCursorOnEditedRow(viewPosition, "RQPCODE", MyCon.GetMaximumFromDatabase("VACANCY", "RQPCODE") - 1)
            End If
        Catch ex As Exception

        Finally
            ' The dialog is disposed whether it closed normally or threw. The grid is reloaded
            ' afterwards whatever the result.
            frm.Dispose()
        End Try
        Call ShowPositionGrid()
    End Sub

    ''' <summary>
    ''' Soft-deletes the focused vacancy by setting DFLAG to 0, which ShowPositionGrid filters out.
    ''' Deletion is refused with message A120 while any SHORTLISTED row references the vacancy. The
    ''' confirmation defaults to the second button, so pressing Enter answers No.
    ''' </summary>
    Private Sub barDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barDelete.ItemClick
        If viewPosition.IsFilterRow(viewPosition.FocusedRowHandle) Then
            Exit Sub
        End If

        If viewPosition.SelectedRowsCount > 0 Then
            Dim Z As Integer
            ' The count compares rqclcode with a quoted literal, unlike the unquoted numeric keys
            ' used in the update.
            Z = MyCon.ExecuteScalar("Select Count(SHORTLISTED.rqclcode) from SHORTLISTED where SHORTLISTED.rqclcode = '" & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper) & "'")
            If Z <= 0 Then
                If MyCon.InformationMessage(MainModule.Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Try
                        str = ""
                        ' Matches on both RQPCODE and CLCODE of the focused row.
                        str = "Update VACANCY Set  DFlag = 0 WHERE (RqPCode = " & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper) & ") AND " & _
                              "  (ClCode = " & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "ClCode".ToUpper) & " )"

                        MyCon.ExecuteNonQuery(str)
                        Call ShowPositionGrid()
                        Call ShowShortListedGrid()
                    Catch ex As Exception

                    End Try
                End If
            Else
                MyCon.InformationMessage(MainModule.Message("A120"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Enters print mode. Both grids and every toolbar item are disabled while the print panel is
    ''' open. The status combo is reset to its first entry. cmdCancelPreview_Click1 reverses this;
    ''' barrefresh also hides the panel.
    ''' </summary>
    Private Sub barPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPrint.ItemClick
        grpShortlisted.Enabled = False
        grdPosition.Enabled = False
        barAdd.Enabled = False
        barDelete.Enabled = False
        barEdit.Enabled = False
        barInter.Enabled = False
        bardecision1.Enabled = False
        barMatchCand.Enabled = False
        barPrint.Enabled = False
        grpPrint.Visible = True
        cmbIntStatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Opens the candidate-matching dialog for the focused vacancy, passing its keys through
    ''' QueryString and QueryString2. The wait dialog covers the form's construction and is hidden
    ''' before ShowDialog. The Catch hides it too, so a failed construction does not leave it
    ''' showing.
    ''' </summary>
    Private Sub barMatchCand_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barMatchCand.ItemClick
        Try
            If viewPosition.IsFilterRow(viewPosition.FocusedRowHandle) Then
                Exit Sub
            End If
            If viewPosition.FocusedRowHandle < 0 Then
                Exit Sub
            End If

            QueryString = ""
            QueryString2 = ""
            QueryString = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper)
            QueryString2 = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "ClCode".ToUpper)
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")

            Dim frm As New frmMatchCand
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' On OK, the shortlist is reloaded, because the dialog may have added candidates.
                Call ShowShortListedGrid()
                SetCursorOnEditedRow(viewPosition, "RqPCode", viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode"))
            End If
            ' Toolbar state is recomputed whatever the dialog returned.
            Call ButEnablePosition()

            frm.Dispose()
        Catch ex As Exception
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
        End Try
    End Sub


    ''' <summary>
    ''' Focusing the shortlist disables the vacancy-level items; the filter row is ignored.
    ''' </summary>
    Private Sub viewShortlisted_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewShortlisted.Click
        If viewShortlisted.IsFilterRow(viewShortlisted.FocusedRowHandle) Then
            Exit Sub
        End If
        Call ButEnableShortlisted()
    End Sub

    Private Sub viewShortlisted_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewShortlisted.FocusedRowChanged

    End Sub

    ''' <summary>
    ''' Opens frmIntSchld for the focused vacancy with a second argument of 0; the decision item
    ''' opens the same form with 1. After OK, the vacancies are reloaded. The shortlist is reloaded
    ''' directly only when no vacancies remain. Otherwise it is reloaded only if the focus change
    ''' fires FocusedRowChanged.
    ''' </summary>
    Private Sub barInter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barInter.ItemClick
        Try

            If viewPosition.FocusedRowHandle < 0 Then
                Exit Sub
            End If

            Dim rqpcode As Integer
            ' The code is captured before the reload, so the cursor can be put back on the same
            ' vacancy afterwards.
            rqpcode = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper)
            Dim frm As New frmIntSchld(rqpcode, 0)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ShowPositionGrid()
                If viewPosition.RowCount <= 0 Then
                    ShowShortListedGrid()
                End If
                SetCursorOnEditedRow(viewPosition, "RQPCODE", rqpcode)
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a stored cell value to a check state by its text. "True", "Yes" and "1" mean checked.
    ''' "False", "No" and "0" mean unchecked. Anything else is indeterminate; for example, DBNull,
    ''' whose text is empty, shows as indeterminate. A Nothing value returns before Handled is set,
    ''' so the editor's default mapping applies.
    ''' </summary>
    Private Sub chk_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles chk.QueryCheckStateByValue
        Try
            If e.Value Is Nothing Then
                Exit Sub
            End If
            Select Case (e.Value.ToString)
                Case "True", "Yes", "1"
                    e.CheckState = CheckState.Checked
                Case "False", "No", "0"
                    e.CheckState = CheckState.Unchecked
                Case Else
                    e.CheckState = CheckState.Indeterminate
            End Select
            e.Handled = True
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Converts a check state back to a value of the same type as the editor's current value:
    ''' Boolean, String, Integer or Long. Checking or unchecking also updates the shortlist row and
    ''' writes the new status to the database. The indeterminate case changes the value and nothing
    ''' else.
    ''' </summary>
    Private Sub chk_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles chk.QueryValueByCheckState
        If viewShortlisted.IsFilterRow(viewShortlisted.FocusedRowHandle) Then
            Exit Sub
        End If
        Try
            Dim ch As CheckEdit
            ch = CType(sender, CheckEdit)
            Dim val As Object
            val = ch.EditValue
            Select Case e.CheckState
                Case CheckState.Checked
                    If TypeOf val Is Boolean Then
                        e.Value = True
                    ElseIf TypeOf val Is String Then
                        e.Value = "Yes"
                    ElseIf TypeOf val Is Integer Then
                        e.Value = 1
                    ElseIf TypeOf val Is Long Then
                        e.Value = 1
                    Else
                        e.Value = Nothing
                    End If
                    ' Returns before any row or database change, and also before Handled is set.
                    If viewPosition.IsFilterRow(viewPosition.FocusedRowHandle) Then
                        Exit Sub
                    End If
                    viewShortlisted.SetRowCellValue(viewShortlisted.FocusedRowHandle, "RejectedUndoRejected".ToUpper, 1)
                    ' The FLAG test stops a second check on an already flagged row from writing
                    ' CurStatus 1 to the database again.
                    If viewShortlisted.GetRowCellValue(viewShortlisted.FocusedRowHandle, "Flag".ToUpper) <> 1 Then
                        viewShortlisted.SetRowCellValue(viewShortlisted.FocusedRowHandle, "Flag".ToUpper, 1)
                        Call RejectByClientCandidate()
                    End If

                    viewShortlisted.RefreshData()
                Case CheckState.Unchecked
                    If TypeOf val Is Boolean Then
                        e.Value = False
                    ElseIf TypeOf val Is String Then
                        e.Value = "No"
                    ElseIf TypeOf val Is Integer Then
                        e.Value = 0
                    ElseIf TypeOf val Is Long Then
                        e.Value = 0
                    Else
                        e.Value = Nothing
                    End If
                    If viewPosition.IsFilterRow(viewPosition.FocusedRowHandle) Then
                        Exit Sub
                    End If
                    viewShortlisted.SetRowCellValue(viewShortlisted.FocusedRowHandle, "RejectedUndoRejected".ToUpper, 0)
                    If viewShortlisted.GetRowCellValue(viewShortlisted.FocusedRowHandle, "Flag".ToUpper) = 1 Then
                        ' FLAG is reset through the DataTable, indexed by the grid row handle.
                        ' This addresses the intended row while the view's row order matches the
                        ' table's.
                        ds.Tables("Shortlist").Rows(viewShortlisted.FocusedRowHandle).Item("Flag".ToUpper) = 0
                        Call UnRejectByClientCandidate()
                    End If

                    viewShortlisted.RefreshData()
                ' Indeterminate gets a placeholder value per type: False, "?", or -1.
                Case Else
                    If TypeOf val Is Boolean Then
                        e.Value = False
                    ElseIf TypeOf val Is String Then
                        e.Value = "?"
                    ElseIf TypeOf val Is Integer Then
                        e.Value = -1
                    ElseIf TypeOf val Is Long Then
                        e.Value = -1
                    Else
                        e.Value = Nothing
                    End If
            End Select
            ' Handled makes the editor take e.Value instead of its own conversion.
            e.Handled = True
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    ''' <summary>
    ''' Rows whose handle is below -9999 get FilterRowColor. Ordinary data rows have non-negative
    ''' handles, so they keep the normal styling.
    ''' </summary>
    Private Sub viewPosition_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles viewPosition.RowCellStyle
        Try
            If e.RowHandle < -9999 Then
                DevExpress.Utils.AppearanceHelper.Apply(e.Appearance, FilterRowColor)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same styling rule as the vacancy grid, applied to the shortlist grid.
    ''' </summary>
    Private Sub viewShortlisted_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles viewShortlisted.RowCellStyle
        Try
            If e.RowHandle < -9999 Then
                DevExpress.Utils.AppearanceHelper.Apply(e.Appearance, FilterRowColor)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the entry form for the focused vacancy, passing its keys through QueryString and
    ''' QueryString1. It is also reached by double-click with Nothing arguments, which it does not
    ''' read. rqpcode is captured first, so the cursor returns to the edited vacancy after the
    ''' reload.
    ''' </summary>
    Private Sub barEdit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barEdit.ItemClick
        If viewPosition.IsFilterRow(viewPosition.FocusedRowHandle) Then
            Exit Sub
        End If

        If viewPosition.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        QueryString = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper)
        QueryString1 = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "ClCode".ToUpper)

        Dim rqpcode As Integer
        rqpcode = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper)

        Dim frm As New FrmERPositonEntry
        Try
            frm.Text = "Edit - Vacancy "
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Call ShowPositionGrid()
                SetCursorOnEditedRow(viewPosition, "RQPCODE", rqpcode)
            End If
        Catch ex As Exception

        Finally
            frm.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Removes the focused candidate from the focused vacancy's shortlist, but only when
    ''' SHORTLISTED.curstatus is 1. Status 41 shows a "placed" message. Any other result shows the
    ''' "under interview" message. When the status is not 1, the scalar query runs a second time for
    ''' the 41 test.
    ''' </summary>
    Private Sub BarStaticItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarStaticItem2.ItemClick
        If viewShortlisted.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        Try
            Dim str As String = ""
            str = "select SHORTLISTED.curstatus from SHORTLISTED " & _
                  "where SHORTLISTED.cntcode = " & viewShortlisted.GetRowCellValue(viewShortlisted.FocusedRowHandle, "CODE") & " and SHORTLISTED.rqclcode = " & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RQPCODE") & ""

            If Val(MyCon.ExecuteScalar(str)) = 1 Then

                ' The delete uses the same candidate and vacancy keys as the status query above.
                str = "delete from SHORTLISTED where (SHORTLISTED.cntcode = " & viewShortlisted.GetRowCellValue(viewShortlisted.FocusedRowHandle, "CODE") & " and SHORTLISTED.rqclcode = " & viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RQPCODE") & ")"
                MyCon.ExecuteNonQuery(str)
                ShowShortListedGrid()
                ' The popup is closed after a successful removal, once the shortlist is reloaded.
                PopupMenu1.HidePopup()
            ElseIf Val(MyCon.ExecuteScalar(str)) = 41 Then
                MyCon.InformationMessage("This candidate is placed", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Else
                MyCon.InformationMessage("This candidate is under interview process", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            End If

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Sub

    ''' <summary>
    ''' Right-clicking on a data row opens PopupMenu1 at the screen cursor position. Clicks on
    ''' headers, empty space or the filter row do not open it. The menu's action works on the
    ''' focused row.
    ''' </summary>
    Private Sub viewShortlisted_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewShortlisted.MouseUp
        Dim hi As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        hi = viewShortlisted.CalcHitInfo(New System.Drawing.Point(e.X, e.Y))
        If viewShortlisted.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        If hi.InRow And viewShortlisted.IsFilterRow(viewShortlisted.FocusedRowHandle) = False Then
            If e.Button = MouseButtons.Right Then
                PopupMenu1.ShowPopup(System.Windows.Forms.Control.MousePosition)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Records whether the last mouse-up hit a cell or a row indicator, comparing the hit-test enum
    ''' by its name. A hit anywhere else clears EditOpen, so double-clicking a header or empty area
    ''' does not open the editor.
    ''' </summary>
    Private Sub viewPosition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewPosition.MouseUp
        Try

            EditOpen = False
            Dim hi As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            hi = viewPosition.CalcHitInfo(New System.Drawing.Point(e.X, e.Y))

            If hi.HitTest.ToString = "RowCell" Or hi.HitTest.ToString = "RowIndicator" Then
                EditOpen = True
                Exit Sub
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the editor only when the preceding mouse-up set EditOpen.
    ''' </summary>
    Private Sub viewPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If EditOpen = True Then
            barEdit_ItemClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub barDecision_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barDecision.ItemClick
    End Sub

    ''' <summary>
    ''' Same flow as barInter_ItemClick, but opens frmIntSchld with a second argument of 1.
    ''' </summary>
    Private Sub bardecision1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bardecision1.ItemClick
        Try

            If viewPosition.FocusedRowHandle < 0 Then
                Exit Sub
            End If
            Dim rqpcode As Integer
            rqpcode = viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "RqPCode".ToUpper)
            Dim frm As New frmIntSchld(rqpcode, 1)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ShowPositionGrid()
                If viewPosition.RowCount <= 0 Then
                    ShowShortListedGrid()
                End If
                SetCursorOnEditedRow(viewPosition, "RQPCODE", rqpcode)
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the vacancies and focuses the first row, which reaches the shortlist reload through
    ''' FocusedRowChanged. The shortlist is then reloaded explicitly as well. The print panel is
    ''' hidden, but the items that print mode disabled are not re-enabled here.
    ''' </summary>
    Private Sub barrefresh_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barrefresh.ItemClick
        Call ShowPositionGrid()
        If viewPosition.RowCount > 0 Then
            viewPosition.FocusedRowHandle = 0
        End If
        Call ShowShortListedGrid()
        grpPrint.Visible = False
    End Sub

    Private Sub cmdPreview_ChangeUICues(ByVal sender As System.Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles cmdPreview.ChangeUICues

    End Sub
End Class
