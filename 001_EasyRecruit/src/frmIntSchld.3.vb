' Runs a form that loads one vacancy's client, contact and filled-position figures, then sets
' itself up either for interview scheduling or for interview decisions, depending on IntDec. In
' scheduling mode the upper grid shows schedules as a master/detail pair, with the candidates for
' each schedule. In decision mode it shows a flat decision history. Both modes fill a lower
' candidate grid whose first column is a checkbox, and the Rescheck1 handlers keep the select-all
' box in step with it. The methods share the dataset ds, the form-level query string str, and the
' keys ReqCode and Clcode. FillClient_ContactDetail must run first because it sets Clcode, which
' every later candidate and decision query filters on.
Option Strict Off
Option Explicit On
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports FirebirdSql.Data.FirebirdClient
Imports System.Drawing.Color


Partial Public Class frmIntSchld
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets up the whole form on load. The filled-position count and the mode-specific grids all
    ''' depend on ReqCode, and on the Clcode that is read just below.
    ''' </summary>
    Private Sub frmIntSchld_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Must run before the count query, because it sets Clcode from the vacancy row. Without it
        ' the count would filter on whatever Clcode held before.
        Me.FillClient_ContactDetail()
        ' Counts shortlisted candidates for this client and requirement whose JOINFLAG is 1. The
        ' scalar is turned into text for the filled-positions box.
        str = "select count(SHORTLISTED.Cntcode) from SHORTLISTED where SHORTLISTED.clcode=" & Clcode & " and SHORTLISTED.rqclcode= " & ReqCode & " and  SHORTLISTED.JOINFLAG = 1 "
        txtFilledPos.Text = ""
        txtFilledPos.Text = CStr(MyCon.ExecuteScalar(str))
        ' The move button starts disabled when the candidate grid holds one row or none at this
        ' point. The decision branch turns it back on when its third option is chosen.
        If gvCandidate.RowCount <= 1 Then cmdMoveto.Enabled = False

        ' IntDec 0 is scheduling mode and 1 is decision mode. Any other value leaves both panels
        ' and captions as designed.
        If IntDec = 0 Then
            Me.PnlInt.Visible = True
            Me.PnlDec.Visible = False
            Me.Text = "Interview Schedule"
            Me.tbIntSchedule.Text = "Datewise Interview Schedules"
            Me.ShowSchdule()

                PIntRG1.SelectedIndex = 0
                PIntRG2.SelectedIndex = 0
                ' Calling the handler directly, with Nothing for both arguments, runs its logic
                ' for the initial selection whether or not assigning SelectedIndex raised the
                ' change event. The handler must therefore cope with null arguments.
                PIntRG2_SelectedIndexChanged(Nothing, Nothing)

            cmdAdd.Text = "Make Schedule"
            cmdSwitch.Text = "Switch to Decision"
        ElseIf IntDec = 1 Then
            Me.PnlInt.Visible = False
            Me.PnlDec.Visible = True
            Me.Text = "Interview Decision"
            Me.tbIntSchedule.Text = "Decision History"
            Me.cmdAdd.Text = "Make Decision"
            Me.Showcandidate()
            ' Decision history opens filtered to status 11 rather than to every status.
            Me.showdecschdule(11)
            cmdSwitch.Text = "Switch to Schedule"
            PDecRG1.SelectedIndex = 0
            PDecRG2.SelectedIndex = 0
            ' Both radio-group handlers are invoked by hand for the same reason as in scheduling
            ' mode: so the initial selections take effect once.
            PDecRG1_SelectedIndexChanged(Nothing, Nothing)
            PDecRG2_SelectedIndexChanged(Nothing, Nothing)
        End If
            Call optimizeMemory()

    End Sub
#Region "SHOWING LIST MAIN PANEL"
    ''' <summary>
    ''' Reads the active vacancy (Dflag = 1) for ReqCode, joined to its client and contact, into the
    ''' header text boxes.
    ''' </summary>
    Private Sub FillClient_ContactDetail()
        Dim Dr As FbDataReader
        ' With no requirement selected it returns at once. The boxes keep their old text and
        ' Clcode is not touched.
        If ReqCode = 0 Then Return
        str = " Select VACANCY.clcode,VACANCY.rqpcode,VACANCY.jobtype,VACANCY.noofpos, CLIENT.clname, VACANCY.rqposition name,CONTACTMASTER.FNAME as ContPer From VACANCY  inner join CLIENT on  CLIENT.clcode = VACANCY.clcode  inner join CONTACTMASTER on CONTACTMASTER.CID= VACANCY.CONTACTID where (VACANCY.rqpcode =" & ReqCode & ") and (VACANCY.Dflag = 1 )"
        Try
            Dr = MyCon.ExecuteReader(str)
            ' If more than one row matches, each row overwrites the boxes, so the last row read
            ' wins.
            Do While Dr.Read
                txtCompanyName.Text = CStr(Dr.Item("clname"))
                txtPosTitle.Text = CStr(Dr.Item("name"))
                txtNoOfPos.Text = CStr(Dr.Item("noofpos"))
                txt_ContPer.Text = CStr(Dr.Item("ContPer"))
                ' Clcode feeds the shortlist, count and decision queries elsewhere in the form.
                Clcode = CDbl(Dr.Item("clcode"))
            Loop
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            ' Dr is only assigned when ExecuteReader succeeds, so the Nothing check covers a
            ' failure before the reader exists.
            If Dr IsNot Nothing Then Dr.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the schedule grid as Master (one row per schedule) and Detail (the candidates on
    ''' each schedule). The default -1 means no status filter.
    ''' </summary>
    Private Sub ShowSchdule(Optional ByVal status As Integer = -1)
        Try
            ' The unfiltered list is ordered by interview date, newest first. The CASE turns
            ' curstatus codes into labels; for example 62 becomes "Not Appeared (2nd Interview)",
            ' and unlisted codes give a null Status.
            If status = -1 Then
                str = "SELECT intschdulemaster.SCHID,intschdulemaster.intdate,intschdulemaster.inttime,case intschdulemaster.curstatus when 1 then 'Short Listed (1st Interview)' when 2 then 'Short Listed (2nd Interview)' when 3 then 'Short Listed (Final Interview)' when 7 then 'Short Listed (3rd Interview)' when 61 then 'Not Appeared (1st Interview)' when 62 then 'Not Appeared (2nd Interview)' when 63 then 'Not Appeared (Final Interview)' when 64 then 'Not Appeared (3rd Interview)' end as Status,intschdulemaster.remark as Remark FROM intschdulemaster WHERE intschdulemaster.rqpclcode =" & ReqCode & " order by intschdulemaster.intdate desc"
            Else
                ' With a status given, rows are filtered on CURSTATUS and ordered by date
                ' ascending, then time descending within each date.
                str = "SELECT intschdulemaster.SCHID,intschdulemaster.intdate,intschdulemaster.inttime,case intschdulemaster.curstatus when 1 then 'Short Listed (1st Interview)' when 2 then 'Short Listed (2nd Interview)' when 3 then 'Short Listed (Final Interview)' when 7 then 'Short Listed (3rd Interview)' when 61 then 'Not Appeared (1st Interview)' when 62 then 'Not Appeared (2nd Interview)' when 63 then 'Not Appeared (Final Interview)' when 64 then 'Not Appeared (3rd Interview)' end as Status,intschdulemaster.remark as Remark FROM intschdulemaster WHERE intschdulemaster.rqpclcode =" & ReqCode & " and intschdulemaster.CURSTATUS = " & status & " order by intschdulemaster.intdate,intschdulemaster.inttime desc "
            End If

            ' The relation, and the constraint it placed on Detail, are removed before the tables.
            ' A DataSet refuses to drop a table that still takes part in a relation or constraint.
            If ds.Relations.Contains("candidate") Then
                ds.Relations.Remove("candidate")
                If ds.Tables("Detail").Constraints.Contains("candidate") Then ds.Tables("Detail").Constraints.Remove("candidate")
            End If
            ' Both tables are dropped and refilled, so each call starts from the current database
            ' rows rather than adding to old ones.
            If ds.Tables.Contains("Detail") Then ds.Tables("Detail").Clear() : ds.Tables.Remove("Detail")
            If ds.Tables.Contains("Master") Then ds.Tables("Master").Clear() : ds.Tables.Remove("Master")

            MyCon.FillDataset(ds, str, "Master")
            ' Detail loads every scheduled candidate for the requirement, not only those on the
            ' schedules kept in Master. The relation decides which rows appear under each
            ' schedule.
            str = "select intschduledet.SCHID,intschduledet.cntcode , (CANDIDATE.fname || ' ' || CANDIDATE.lname) as Name   from intschduledet inner join CANDIDATE on CANDIDATE.cntcode = intschduledet.cntcode where intschduledet.RQPCLCODE = " & ReqCode & " "

            MyCon.FillDataset(ds, str, "Detail")

            ' The relation is named "candidate" to match the LevelTree node added below. XtraGrid
            ' uses that name to attach grdDetails as the child view of each master row.
            MyCon.SetRelation("Master", "SCHID", "Detail", "SCHID", ds, "candidate")

            grdInterviewSch.DataSource = ds.Tables("Master")
            gvInterviewSch.PopulateColumns(ds.Tables("Master"))
            Me.grdInterviewSch.LevelTree.Nodes.Add("candidate", grdDetails)
            grdDetails.PopulateColumns(ds.Tables("Detail"))

            gvInterviewSch.OptionsView.ShowColumnHeaders = True

            'Setting format For Master Table

            gvInterviewSch.Columns("SCHID").VisibleIndex = -1
            ' Column names are upper-cased because Firebird returns unquoted identifiers in upper
            ' case. Looking up "intdate" as written would find no column.
            gvInterviewSch.Columns("intdate".ToUpper).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            gvInterviewSch.Columns("intdate".ToUpper).DisplayFormat.FormatString = DateFormat
            gvInterviewSch.Columns("intdate".ToUpper).Caption = "Interview Date"
            ' "hh:mm tt" shows 12-hour time with AM/PM, so 14:05 displays as 02:05 PM.
            gvInterviewSch.Columns("inttime".ToUpper).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            gvInterviewSch.Columns("inttime".ToUpper).DisplayFormat.FormatString = "hh:mm tt"
            gvInterviewSch.Columns("inttime".ToUpper).Caption = "Interview Time"
            gvInterviewSch.Columns("Remark".ToUpper).Caption = "Remark"
            gvInterviewSch.Columns("status".ToUpper).Caption = "Status"


            'Setting format For Detail Table
            grdDetails.Columns("SCHID").VisibleIndex = -1

            grdDetails.OptionsBehavior.Editable = False
            grdDetails.OptionsView.ShowAutoFilterRow = False

            grdDetails.Columns("SCHID").Caption = ""
            grdDetails.Columns("cntcode".ToUpper).VisibleIndex = -1
            grdDetails.Columns("cntcode".ToUpper).Caption = "Candidate Code"
            grdDetails.Columns("Name".ToUpper).Caption = "Candidate Name"
            grdDetails.OptionsCustomization.AllowColumnMoving = False
            grdDetails.OptionsCustomization.AllowFilter = False
            grdDetails.OptionsCustomization.AllowGroup = False
            grdDetails.OptionsSelection.EnableAppearanceFocusedCell = False
            grdDetails.OptionsView.ColumnAutoWidth = True
            grdDetails.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
            grdDetails.OptionsView.ShowGroupPanel = False
            grdDetails.OptionsView.ShowIndicator = False

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            optimizeMemory()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the decision history for this client and requirement, filtered on
    ''' SHORTLISTED_DETAILS.status. The default -1 keeps only rows whose status is -1.
    ''' </summary>
    Private Sub showdecschdule(Optional ByVal status As Integer = -1)
        Try
            ' This local str shadows the form-level str, so the shared query text is left as
            ' earlier methods set it.
            Dim str As String
            ' Decision codes become labels; for example 4 becomes "selected" and 41 becomes
            ' "placed". Codes missing from the CASE give a null decision.
            str = "select SHORTLISTED_DETAILS.trnno,(CANDIDATE.fname || ' ' || CANDIDATE.lname) as Name,SHORTLISTED_DETAILS.trndate,CANDIDATE.email1, " & _
                  " case  when SHORTLISTED_DETAILS.decision = 2 then ' short listed for second interview' " & _
                  " when SHORTLISTED_DETAILS.decision = 7 then ' short listed for third interview ' " & _
                  " when SHORTLISTED_DETAILS.decision = 3 then ' short listed for final interview ' " & _
                  " when SHORTLISTED_DETAILS.decision = 4 then ' selected ' " & _
                  " when SHORTLISTED_DETAILS.decision = 5 then ' rejected ' " & _
                  " when SHORTLISTED_DETAILS.decision = 61 then ' Not Appeared (1st Interview) ' " & _
                  " when SHORTLISTED_DETAILS.decision = 62 then ' Not Appeared (2nd Interview) ' " & _
                  " when SHORTLISTED_DETAILS.decision = 64 then ' Not Appeared (3rd Interview) ' " & _
                  " when SHORTLISTED_DETAILS.decision = 63 then ' Not Appeared (Final Interview) ' " & _
                  " when SHORTLISTED_DETAILS.decision = 41 then ' placed' end as decision, SHORTLISTED_DETAILS.remark from SHORTLISTED_DETAILS " & _
                  "inner join SHORTLISTED on (SHORTLISTED.trnno = SHORTLISTED_DETAILS.trnno) " & _
                  "inner join CANDIDATE on (CANDIDATE.cntcode = SHORTLISTED.cntcode) " & _
                  "where SHORTLISTED_DETAILS.trnno in (select SHORTLISTED.trnno from SHORTLISTED " & _
                  "where SHORTLISTED.clcode =" & Clcode & " and SHORTLISTED.rqclcode=" & ReqCode & ") " & _
                  "and SHORTLISTED_DETAILS.status=" & status & " order by SHORTLISTED_DETAILS.trndate desc"

            ' The same teardown as in ShowSchdule. Here only Master is refilled, so the upper grid
            ' shows a flat list with no detail rows.
            If ds.Relations.Contains("candidate") Then
                ds.Relations.Remove("candidate")
                If ds.Tables("Detail").Constraints.Contains("candidate") Then ds.Tables("Detail").Constraints.Remove("candidate")
            End If
            If ds.Tables.Contains("Detail") Then ds.Tables("Detail").Clear() : ds.Tables.Remove("Detail")
            If ds.Tables.Contains("Master") Then ds.Tables("Master").Clear() : ds.Tables.Remove("Master")
            ' Master now holds decision rows (TRNNO, NAME, TRNDATE and so on), and the column
            ' settings below depend on those upper-case names.
            MyCon.FillDataset(ds, str, "Master")
            grdInterviewSch.DataSource = ds.Tables("Master")
            grdInterviewSch.Text = "Decision History"
            gvInterviewSch.PopulateColumns(ds.Tables("Master"))

            gvInterviewSch.OptionsView.ShowColumnHeaders = True
            gvInterviewSch.Columns("TRNNO").VisibleIndex = -1
            gvInterviewSch.Columns("TRNDATE").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
            gvInterviewSch.Columns("TRNDATE").DisplayFormat.FormatString = DateFormat
            gvInterviewSch.Columns("TRNDATE").Caption = "Decision Date"
            gvInterviewSch.Columns("REMARK").Caption = "Remark"
            gvInterviewSch.Columns("NAME").Caption = "Candidate Name"
            gvInterviewSch.Columns("EMAIL1").Caption = "Email"
            gvInterviewSch.Columns("DECISION").Caption = "Decision"

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            optimizeMemory()
        End Try
    End Sub

#End Region

#Region "Decision Panel"

    ''' <summary>
    ''' Turns the current radio-group choices into a curstatus code for the candidate grid. It also
    ''' records in FromStatus the code for the list now shown.
    ''' </summary>
    Private Sub Showcandidate()
        If IntDec = 0 Then
            If ChlSelectall.Visible = False Then
                ChlSelectall.Visible = True
            End If
            ' Scheduling mode. The first group picks shortlisted or not appeared, and the second
            ' picks the interview round. For example, group 1 index 1 with group 2 index 2 loads
            ' curstatus 64.
            If PIntRG1.SelectedIndex = 0 Then
                Select Case PIntRG2.SelectedIndex
                    Case 0
                        Show_ShortListCand(1)
                        FromStatus = 1
                    Case 1
                        Show_ShortListCand(2)
                        FromStatus = 21
                    Case 2
                        Show_ShortListCand(7)
                        FromStatus = 7
                    Case 3
                        Show_ShortListCand(3)
                        FromStatus = 3
                End Select
            ElseIf PIntRG1.SelectedIndex = 1 Then
                ' The not-appeared codes are not in round order: index 2 maps to 64 and index 3
                ' maps to 63.
                Select Case PIntRG2.SelectedIndex
                    Case 0
                        Show_ShortListCand(61)
                        FromStatus = 61
                    Case 1
                        Show_ShortListCand(62)
                        FromStatus = 62
                    Case 2
                        Show_ShortListCand(64)
                        FromStatus = 64
                    Case 3
                        Show_ShortListCand(63)
                        FromStatus = 63
                End Select
            End If


        ElseIf IntDec = 1 Then

            ' Decision mode. Index 0 of the first group looks at the second group for the round;
            ' indexes 1 and 2 load fixed codes 4 and 5.
            Select Case PDecRG1.SelectedIndex
                Case 0
                    Select Case PDecRG2.SelectedIndex
                        Case 0
                            Show_ShortListCand(11)
                            ChlSelectall.Visible = True

                            FromStatus = 1

                        Case 1
                            Show_ShortListCand(21)
                            ChlSelectall.Visible = True
                            FromStatus = 21

                        Case 2
                            ' Only this choice turns the move button back on after the load-time
                            ' check.
                            cmdMoveto.Enabled = True
                            ChlSelectall.Visible = True
                            Show_ShortListCand(71)
                            FromStatus = 71

                        Case 3
                            Show_ShortListCand(31)
                            ChlSelectall.Visible = True
                            FromStatus = 31
                    End Select
                ' This branch and the next leave FromStatus at its previous value.
                Case 1
                    Show_ShortListCand(4)
                    ChlSelectall.Visible = True

                ' For code 5 the select-all box is hidden.
                Case 2
                    Show_ShortListCand(5)
                    ChlSelectall.Visible = False
                    ' This must follow the call, because Show_ShortListCand sets the Status
                    ' column's VisibleIndex to 0 each time. Hiding it afterwards removes the tick
                    ' column for this list.
                    gvCandidate.Columns("Status".ToUpper).VisibleIndex = -1
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Loads the shortlisted candidates for this requirement and client with the given curstatus
    ''' into V_ShortListed1 and binds them to the candidate grid.
    ''' </summary>
    Private Sub Show_ShortListCand(ByVal curstatus As Integer)
        Try
            ' With no requirement it returns before querying, and the grid keeps whatever it last
            ' showed.
            If ReqCode = 0 Then Return

            If curstatus = 5 Then
                ' The constant 0 AS Status gives every row an unticked checkbox value. The outer
                ' joins keep shortlisted rows even when the candidate or city lookup has no match,
                ' leaving those fields null.
                str = "SELECT SHORTLISTED.rqclcode,0 AS Status,SHORTLISTED.curstatus,  (CANDIDATE.fname || ' ' || CANDIDATE.lname) AS NAME,CANDIDATE.cntcode,CANDIDATE.hphone1,   CANDIDATE.email1,miscmst.name AS CITY  FROM SHORTLISTED  left outer JOIN CANDIDATE ON CANDIDATE.cntcode= SHORTLISTED.cntcode  left outer JOIN mISCmst  ON CANDIDATE.ccity = miscmst.code WHERE SHORTLISTED.rqclcode =" & ReqCode & "   AND (SHORTLISTED.clcode =" & Clcode & ") AND (SHORTLISTED.curstatus =" & curstatus & ")"
            Else
                str = "SELECT SHORTLISTED.rqclcode,0 AS Status,SHORTLISTED.curstatus,  (CANDIDATE.fname || ' ' || CANDIDATE.lname) AS NAME,CANDIDATE.cntcode,CANDIDATE.hphone1,  CANDIDATE.email1,miscmst.name AS CITY FROM SHORTLISTED  left outer JOIN CANDIDATE ON CANDIDATE.cntcode= SHORTLISTED.cntcode  left outer JOIN mISCmst  ON CANDIDATE.ccity = miscmst.code WHERE SHORTLISTED.rqclcode =" & ReqCode & "   AND (SHORTLISTED.clcode =" & Clcode & ") AND (SHORTLISTED.curstatus =" & curstatus & ")"
            End If

            ' The table is kept but emptied, so after the fill it holds rows for this status
            ' rather than rows from an earlier one.
            If ds.Tables.Contains("V_ShortListed1") Then ds.Tables("V_ShortListed1").Clear()
            MyCon.FillDataset(ds, str, "V_ShortListed1")


            ' Clearing DataSource before rebinding makes the grid treat the same table object as a
            ' fresh source and rebuild its columns.
            grdCandidate.DataSource = Nothing
            grdCandidate.DataSource = ds.Tables("V_ShortListed1")

            gvCandidate.Columns("rqclcode".ToUpper).VisibleIndex = -1
            gvCandidate.Columns("curstatus".ToUpper).VisibleIndex = -1

            ' Status becomes the first visible column and is edited through Rescheck1, whose
            ' handlers translate between the stored 0/1 and the check state.
            gvCandidate.Columns("Status".ToUpper).VisibleIndex = 0
            gvCandidate.Columns("Status".ToUpper).ColumnEdit = Rescheck1
            gvCandidate.Columns("Status".ToUpper).Caption = ""
            gvCandidate.Columns("cntcode".ToUpper).Caption = "Code"
            gvCandidate.Columns("Status".ToUpper).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            gvCandidate.Columns("cntcode".ToUpper).VisibleIndex = -1
            gvCandidate.Columns("NAME").Caption = "Candidate Name"
            gvCandidate.Columns("hphone1".ToUpper).Caption = "Residential Phone No."
            gvCandidate.Columns("email1".ToUpper).Caption = "Email"
            gvCandidate.Columns("CITY").Caption = "City/Location"
            ' Only the tick column is editable, so users can mark rows but cannot change candidate
            ' data.
            gvCandidate.Columns("Status".ToUpper).OptionsColumn.AllowEdit = True
            gvCandidate.Columns("cntcode".ToUpper).OptionsColumn.AllowEdit = False
            gvCandidate.Columns("NAME").OptionsColumn.AllowEdit = False
            gvCandidate.Columns("hphone1".ToUpper).OptionsColumn.AllowEdit = False
            gvCandidate.Columns("email1".ToUpper).OptionsColumn.AllowEdit = False
            gvCandidate.Columns("CITY").OptionsColumn.AllowEdit = False
            gvCandidate.Columns("Status".ToUpper).Width = 20
            gvCandidate.Columns("Status".ToUpper).Width = 20


        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)

        End Try
    End Sub



    ''' <summary>
    ''' Applies a fixed set of view options to a grid view: no moving, filtering or grouping, no
    ''' group panel or indicator, and auto-width columns. Colours come from SetGridColors.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)

        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsSelection.EnableAppearanceFocusedCell = False
        GView.OptionsView.ColumnAutoWidth = True
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False

        SetGridColors(GView)
        GView.OptionsView.ShowAutoFilterRow = False

    End Sub

    ''' <summary>
    ''' Translates the stored Status value into a check state for the checkbox editor. The SQL's 0
    ''' arrives as "0" and shows unchecked, and 1 shows checked.
    ''' </summary>
    Private Sub ResCheck_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles Rescheck1.QueryCheckStateByValue
        ' For a null value it returns without setting Handled, so the editor falls back to its own
        ' mapping.
        If e.Value Is Nothing Then
            Return
        End If
        ' Specify the current check state depending on its value
        Dim val As String = e.Value.ToString


        ' Matching is on the value's text, so True, "Yes" and 1 all count as checked. Any other
        ' text, such as "2", shows as indeterminate.
        Select Case val
            Case "True", "Yes", "1"
                e.CheckState = CheckState.Checked
            Case "False", "No", "0"
                e.CheckState = CheckState.Unchecked
            Case Else
                e.CheckState = CheckState.Indeterminate
        End Select
        ' Handled tells the editor to use this state instead of its default conversion.
        e.Handled = True

    End Sub
    ''' <summary>
    ''' Turns a click on the tick column back into a value of the same type the cell already holds.
    ''' It also writes 1 or 0 into the focused row and resyncs the select-all box.
    ''' </summary>
    Private Sub ResCheck_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles Rescheck1.QueryValueByCheckState
        Dim PreselectRes As Integer = 1
        ' The sender is the in-place CheckEdit, so its EditValue reveals the cell's current value
        ' type.
        Dim EditBox As DevExpress.XtraEditors.CheckEdit = sender
        Dim ValueType As Object = EditBox.EditValue
        ' Only the Checked and Unchecked cases update the row and the select-all box. An
        ' indeterminate state just returns a typed placeholder.
        Select Case e.CheckState
            Case CheckState.Checked
                If TypeOf ValueType Is Boolean Then
                    e.Value = True
                ElseIf TypeOf ValueType Is String Then
                    e.Value = "Yes"
                ElseIf TypeOf ValueType Is Integer Then
                    e.Value = 1
                Else
                    e.Value = Nothing
                End If

                ' Writing the row value directly, then refreshing, makes the count below see the
                ' new tick at once rather than after the editor closes.
                gvCandidate.SetRowCellValue(gvCandidate.FocusedRowHandle, "Status".ToUpper, 1)
                gvCandidate.RefreshData()
                Dim total As Integer = 0
                ' Counts rows whose Status is 1. For example, with 3 rows of which 2 are ticked,
                ' total is 2, which is less than 3, so select-all is cleared; ticking the third
                ' makes total 3 and checks it.
                For rno As Integer = 0 To gvCandidate.RowCount - 1
                    If gvCandidate.GetRowCellValue(rno, "Status".ToUpper) = 1 Then
                        total = total + 1
                    End If
                Next
                ' Select-all stays checked only while every row is ticked.
                If total = gvCandidate.RowCount Then
                    ChlSelectall.Checked = True
                ElseIf total < gvCandidate.RowCount Then
                    ChlSelectall.Checked = False
                End If
            Case CheckState.Unchecked
                If TypeOf ValueType Is Boolean Then
                    e.Value = False
                ElseIf TypeOf ValueType Is String Then
                    e.Value = "No"
                ElseIf TypeOf ValueType Is Integer Then
                    e.Value = 0
                Else
                    e.Value = Nothing
                End If
                ' The same sequence as for a tick, so unticking any row clears select-all.
                gvCandidate.SetRowCellValue(gvCandidate.FocusedRowHandle, "Status".ToUpper, 0)

                gvCandidate.RefreshData()
                Dim total As Integer = 0
                For rno As Integer = 0 To gvCandidate.RowCount - 1
                    If gvCandidate.GetRowCellValue(rno, "Status".ToUpper) = 1 Then
                        total = total + 1
                    End If

                Next
                If total = gvCandidate.RowCount Then
                    ChlSelectall.Checked = True
                ElseIf total < gvCandidate.RowCount Then
                    ChlSelectall.Checked = False
                End If
            ' The value types mirror the other cases, with -1 or "?" standing for the
            ' indeterminate state. The row is left unchanged.
            Case Else
                If TypeOf ValueType Is Boolean Then
                    e.Value = False
                ElseIf TypeOf ValueType Is String Then
                    e.Value = "?"
                ElseIf TypeOf ValueType Is Integer Then
                    e.Value = -1
                Else
                    e.Value = Nothing
                End If

        End Select
        ' Handled makes the editor store e.Value instead of its own default value.
        e.Handled = True
    End Sub
#End Region
End Class
