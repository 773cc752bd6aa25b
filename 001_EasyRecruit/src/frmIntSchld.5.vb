' Moves a shortlisted candidate back to an earlier status and erases the interview decisions and
' schedules recorded for the later stages. It also wires the form's menu, radio-group, grid and
' button events. DeleteProc updates the status, then picks a branch from the candidate's current
' status text and the target code, and calls DeleteDecision and DeleteSchedule. Those two walk
' interview round numbers downward and map each round to a stored status code. All three build SQL
' from the form-level Clcode and ReqCode, so those must already hold the current client and
' requirement. The menu items pass fixed codes to Moveto, the radio groups reload the candidate
' grid and choose which schedule list to show, and the grid handlers toggle each row's STATUS
' flag.
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports FirebirdSql.Data.FirebirdClient

Partial Public Class frmIntSchld
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets candidate Cntcode to status curstatus and deletes what was recorded after that point;
    ''' intsattus is the status text being left and selects the branch. A transaction is opened here
    ''' only when none is active, and getTrans records that this call owns it. When a caller already
    ''' holds a transaction, errors are still shown but committing or rolling back is left to that
    ''' caller.
    ''' </summary>
    Private Sub DeleteProc(ByVal intsattus As String, ByVal curstatus As Integer, ByVal Cntcode As Integer)

        Dim getTrans As Boolean = False
        Try

            If MyCon.blnTran = True Then
            Else
                MyCon.BeginTran()
                getTrans = True
            End If
            ' str is not declared in this method, so this writes the form-level string. The status
            ' update runs before the deletes in the same transaction, so a failing delete also
            ' undoes it when this method owns the transaction.
            str = "update SHORTLISTED set SHORTLISTED.curstatus = " & curstatus & " where SHORTLISTED.cntcode= " & Cntcode & " and SHORTLISTED.clcode = " & Clcode & " and SHORTLISTED.rqclcode =" & ReqCode & ""
            MyCon.ExecuteNonQuery(str)
            ' Each branch deletes only records for rounds later than the target. DeleteDecision(c,
            ' a, b) clears decision codes for rounds a down to b, and DeleteSchedule(c, a, b)
            ' clears schedules for rounds b down to a. Example: leaving Not Appeared (3rd
            ' Interview) for code 1 runs DeleteDecision(3,1), removing codes 71, 21 and 11, and
            ' DeleteSchedule(1,3), removing schedules with status 7, 2 and 1. A target code a
            ' branch does not list, or an unlisted status text, changes only the row updated
            ' above.
            Select Case intsattus
                Case "Decision Pending (1st Interview)"
                    DeleteSchedule(Cntcode, 1, 1)

                Case "Not Appeared (1st Interview)"
                    If curstatus = 11 Then
                        DeleteDecision(Cntcode, 1, 1)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 1, 1)
                        DeleteSchedule(Cntcode, 1, 1)
                    End If
                Case "Short Listed (2nd Interview)"

                    ' Target 61 deletes nothing beyond the status update; 11 drops the round 1
                    ' decision, and 1 also drops the round 1 schedule.
                    If curstatus = 61 Then

                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 1, 1)
                    ElseIf curstatus = 1 Then
                        DeleteSchedule(Cntcode, 1, 1)
                        DeleteDecision(Cntcode, 1, 1)
                    End If
                Case "Decision Pending (2nd Interview)"
                    ' Targets 2 and 61 drop only the round 2 schedule. Target 1 also removes the
                    ' round 1 decision and the schedules for rounds 2 and 1.
                    If curstatus = 2 Then
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 61 Then
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 1, 1)
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 1, 1)
                        DeleteSchedule(Cntcode, 1, 2)
                    End If
                Case "Not Appeared (2nd Interview)"
                    ' Target 21 keeps the round 2 schedule and drops only its decision. Lower
                    ' targets widen both ranges down to the target's round.
                    If curstatus = 21 Then
                        DeleteDecision(Cntcode, 2, 2)
                    ElseIf curstatus = 2 Then
                        DeleteDecision(Cntcode, 2, 2)
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 61 Then
                        DeleteDecision(Cntcode, 2, 2)
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 2, 1)
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 2, 1)
                        DeleteSchedule(Cntcode, 1, 2)
                    End If

                Case "Short Listed (3rd Interview)"
                    If curstatus = 62 Then

                    ElseIf curstatus = 21 Then
                        DeleteDecision(Cntcode, 2, 2)
                    ElseIf curstatus = 2 Then
                        DeleteDecision(Cntcode, 2, 2)
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 61 Then
                        DeleteDecision(Cntcode, 2, 2)
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 2, 1)
                        DeleteSchedule(Cntcode, 2, 2)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 2, 1)
                        DeleteSchedule(Cntcode, 1, 2)
                    End If
                Case "Decision Pending (3rd Interview)"
                    ' Same pattern one round later: round 3 uses schedule status 7 and decision
                    ' code 71, so target 21 runs DeleteDecision(2,2) and DeleteSchedule(3,3).
                    If curstatus = 7 Then
                        DeleteSchedule(Cntcode, 3, 3)
                    ElseIf curstatus = 62 Then
                        DeleteSchedule(Cntcode, 3, 3)
                    ElseIf curstatus = 21 Then

                        DeleteDecision(Cntcode, 2, 2)
                        DeleteSchedule(Cntcode, 3, 3)

                    ElseIf curstatus = 2 Then
                        DeleteDecision(Cntcode, 2, 2)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 61 Then
                        DeleteDecision(Cntcode, 2, 2)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 2, 1)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 2, 1)
                        DeleteSchedule(Cntcode, 1, 3)
                    End If
                Case "Not Appeared (3rd Interview)"
                    If curstatus = 71 Then
                        DeleteDecision(Cntcode, 3, 3)
                    ElseIf curstatus = 7 Then
                        DeleteDecision(Cntcode, 3, 3)
                        DeleteSchedule(Cntcode, 3, 3)
                    ElseIf curstatus = 62 Then
                        DeleteDecision(Cntcode, 3, 3)
                        DeleteSchedule(Cntcode, 3, 3)
                    ElseIf curstatus = 21 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 3, 3)
                    ElseIf curstatus = 2 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 61 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 3, 1)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 3, 1)
                        DeleteSchedule(Cntcode, 1, 3)
                    End If
                Case "Short Listed (Final Interview)"
                    If curstatus = 64 Then
                    ElseIf curstatus = 71 Then
                        DeleteDecision(Cntcode, 3, 3)
                    ElseIf curstatus = 7 Then
                        DeleteDecision(Cntcode, 3, 3)
                        DeleteSchedule(Cntcode, 3, 3)
                    ElseIf curstatus = 62 Then
                        DeleteDecision(Cntcode, 3, 3)
                        DeleteSchedule(Cntcode, 3, 3)
                    ElseIf curstatus = 21 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 3, 3)
                    ElseIf curstatus = 2 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 61 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 3, 1)
                        DeleteSchedule(Cntcode, 2, 3)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 3, 1)
                        DeleteSchedule(Cntcode, 1, 3)
                    End If
                Case "Decision Pending (Final Interview)"
                    ' The final round uses schedule status 3 and decision code 31. Target 1 here
                    ' clears schedules for all four rounds (statuses 3, 7, 2, 1) and decisions for
                    ' rounds 3 to 1.
                    If curstatus = 3 Then
                        DeleteSchedule(Cntcode, 4, 4)
                    ElseIf curstatus = 64 Then
                        DeleteSchedule(Cntcode, 4, 4)
                    ElseIf curstatus = 71 Then
                        DeleteDecision(Cntcode, 3, 3)
                        DeleteSchedule(Cntcode, 4, 4)
                    ElseIf curstatus = 7 Then
                        DeleteDecision(Cntcode, 3, 3)
                        DeleteSchedule(Cntcode, 3, 4)
                    ElseIf curstatus = 62 Then
                        DeleteDecision(Cntcode, 3, 3)
                        DeleteSchedule(Cntcode, 3, 4)
                    ElseIf curstatus = 21 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 3, 4)
                    ElseIf curstatus = 2 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 2, 4)
                    ElseIf curstatus = 61 Then
                        DeleteDecision(Cntcode, 3, 2)
                        DeleteSchedule(Cntcode, 2, 4)
                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 3, 1)
                        DeleteSchedule(Cntcode, 2, 4)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 3, 1)
                        DeleteSchedule(Cntcode, 1, 4)
                    End If
                Case "Not Appeared (Final Interview)"
                    If curstatus = 31 Then
                        DeleteDecision(Cntcode, 4, 4)
                    ElseIf curstatus = 3 Then
                        DeleteDecision(Cntcode, 4, 4)
                        DeleteSchedule(Cntcode, 4, 4)
                    ElseIf curstatus = 64 Then
                        DeleteDecision(Cntcode, 4, 4)
                        DeleteSchedule(Cntcode, 4, 4)
                    ElseIf curstatus = 71 Then
                        DeleteDecision(Cntcode, 4, 3)
                        DeleteSchedule(Cntcode, 4, 4)
                    ElseIf curstatus = 7 Then
                        DeleteDecision(Cntcode, 4, 3)
                        DeleteSchedule(Cntcode, 3, 4)
                    ElseIf curstatus = 62 Then
                        DeleteDecision(Cntcode, 4, 3)
                        DeleteSchedule(Cntcode, 3, 4)
                    ElseIf curstatus = 21 Then
                        DeleteDecision(Cntcode, 4, 2)
                        DeleteSchedule(Cntcode, 3, 4)
                    ElseIf curstatus = 2 Then
                        DeleteDecision(Cntcode, 4, 2)
                        DeleteSchedule(Cntcode, 2, 4)
                    ElseIf curstatus = 61 Then
                        DeleteDecision(Cntcode, 4, 2)
                        DeleteSchedule(Cntcode, 2, 4)
                    ElseIf curstatus = 11 Then
                        DeleteDecision(Cntcode, 4, 1)
                        DeleteSchedule(Cntcode, 2, 4)
                    ElseIf curstatus = 1 Then
                        DeleteDecision(Cntcode, 4, 1)
                        DeleteSchedule(Cntcode, 1, 4)
                    End If
            End Select
            ' Only the call that opened the transaction commits it.
            If getTrans = True Then
                MyCon.CommitTran()
            End If
        Catch ex As Exception
            If getTrans = True Then
                MyCon.RollbackTran()
            End If
            ' The exception is not rethrown, so callers continue as though the call returned
            ' normally.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            ' OptimizeMemory runs after both success and failure.
            OptimizeMemory()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the decision detail rows for rounds start down to ed on the candidate's SHORTLISTED
    ''' entry, then refreshes the decision list with showdecschdule(-1). Rounds map to codes 1→11,
    ''' 2→21, 3→71, 4→31; for example, start 3 and ed 2 delete codes 71 then 21. The loop counts
    ''' down, so if start is below ed nothing is deleted, but the refresh still runs.
    ''' </summary>
    Private Sub DeleteDecision(ByVal Cntcode As Integer, ByVal start As Integer, ByVal ed As Integer)
        Dim status, trnno As Integer
        Dim i As Integer = 0
        Dim dtdec As Date
        Dim str As String = ""
        ' trnno links SHORTLISTED to its SHORTLISTED_DETAILS rows. It is looked up once and reused
        ' for every round.
        str = "select SHORTLISTED.trnno from SHORTLISTED WHERE CLCODE =" & Clcode & " AND RQCLCODE =" & ReqCode & " AND CNTCODE =" & Cntcode & ""
        trnno = MyCon.ExecuteScalar(str)

        For iloop As Integer = start To ed Step -1
            If iloop = 1 Then
                status = 11
            ElseIf iloop = 2 Then
                status = 21
            ElseIf iloop = 3 Then
                status = 71
            ElseIf iloop = 4 Then
                status = 31
            End If
            str = ""
            ' Removes every detail row carrying that code for trnno, not just one.
            str = "delete from SHORTLISTED_DETAILS where SHORTLISTED_DETAILS.trnno =" & trnno & " and STATUS =" & status & " "
            MyCon.ExecuteNonQuery(str)

        Next
        showdecschdule(-1)
    End Sub
    Private Sub DeleteSchedule(ByVal Cntcode As Integer, ByVal todocurst As Integer, ByVal curst As Integer)
        Dim status, M As Integer
        Dim i As Integer = 0
        Dim scdrs As FbDataReader
        Dim str As Object = ""
        Dim count1 As Integer

        For iloop As Integer = curst To todocurst Step -1
            If iloop = 1 Or iloop = 2 Then
                status = iloop
            ElseIf iloop = 3 Then
                status = 7
            ElseIf iloop = 4 Then
                status = 3
            End If

            str = "Select  count(intschdulemaster.schid) " & _
             " from intschdulemaster inner join intschduledet on intschduledet.schid = intschdulemaster.schid where intschduledet.clcode=" & Clcode & " and intschduledet.cntcode =" & Cntcode & _
             "  and intschduledet.rqpclcode = " & ReqCode & " and intschdulemaster.curstatus =" & status & " "

            ' The count sizes the array. VB upper bounds are inclusive, so a count of 3 gives
            ' indices 0 to 3; the reader fills 1 to 3 and index 0 stays unused.
            Dim schid(MyCon.ExecuteScalar(str)) As Integer
            str = ""
            str = "Select  intschdulemaster.schid " & _
            " from intschdulemaster inner join intschduledet on intschduledet.schid = intschdulemaster.schid where intschduledet.clcode=" & Clcode & " and intschduledet.cntcode =" & Cntcode & _
            "  and intschduledet.rqpclcode = " & ReqCode & " and intschdulemaster.curstatus =" & status & " "

            scdrs = MyCon.ExecuteReader(str)
            i = 0
            ' After this loop, i holds the number of schedules read, and the loop below visits
            ' indices 1 to i.
            While scdrs.Read
                i = i + 1
                schid(i) = (scdrs!schid)
            End While

            scdrs.Close()

            For M = 1 To i
                str = "select count(*) from intschduledet where schid=" & schid(M) & ""
                ' A detail count of 1 means this candidate is the only one on the schedule. In
                ' that case the master row and its APPOINTMENTS rows with flowstatus 1 are removed
                ' too; with two or more candidates, the schedule stays for the others.
                If MyCon.ExecuteScalar(str) = 1 Then
                    str = "Delete from Intschdulemaster where intschdulemaster.schid = " & schid(M) & ""
                    MyCon.ExecuteNonQuery(str)
                    str = ""
                    str = "Delete from APPOINTMENTS where  flowstatus = 1 and fkkey = " & schid(M) & ""
                    MyCon.ExecuteNonQuery(str)

                End If
                ' The candidate's own detail row is deleted in both cases, filtered by schid and
                ' cntcode.
                str = "Delete From intschduledet where SCHID =" & schid(M) & " and cntcode=" & Cntcode & " "
                MyCon.ExecuteNonQuery(str)
            Next

        Next

        ShowSchdule(-1)
    End Sub
    Private Sub DeleteSchedule123(ByVal Cntcode As Integer, ByVal todocurst As Integer, ByVal curst As Integer)
        Dim status, schid, intid, count1 As Integer
        Dim i As Integer = 0
        Dim scdrs As FbDataReader
        Dim str As Object = ""
        For iloop As Integer = curst To todocurst Step -1
            If iloop = 1 Or iloop = 2 Then
                status = iloop
            ElseIf iloop = 3 Then
                status = 7
            ElseIf iloop = 4 Then
                status = 3
            End If
            If count1 > 1 Then
                str = "Select  intschduledet.id  from intschdulemaster inner join intschduledet on intschduledet.schid = intschdulemaster.schid where intschduledet.clcode=" & Clcode & " and intschduledet.cntcode =" & Cntcode & "  and intschduledet.rqpclcode = " & ReqCode & " and intschdulemaster.curstatus =" & status & " "


                intid = MyCon.ExecuteScalar(str)

                str = "Delete From intschduledet where intschduledet.ID =" & intid & ""
                MyCon.ExecuteNonQuery(str)
                ShowSchdule(-1)
            ElseIf count1 = 1 Then
                str = "Select  intschdulemaster.schid  from intschdulemaster inner join intschduledet on intschduledet.schid = intschdulemaster.schid where intschduledet.clcode=" & Clcode & " and intschduledet.cntcode =" & Cntcode & "  and intschduledet.rqpclcode = " & ReqCode & " and intschdulemaster.curstatus =" & status & " "
                schid = MyCon.ExecuteScalar(str)
                str = "Delete From intschduledet where intschduledet.SCHID =" & schid & ""
                MyCon.ExecuteNonQuery(str)
                str = "Delete from Intschdulemaster where intschdulemaster.schid = " & schid & ""

                MyCon.ExecuteNonQuery(str)
                ShowSchdule(-1)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Sets STATUS on all grid rows from the checkbox state read during the click. When it reads
    ''' Unchecked, every row holding 0 becomes 1; when Checked, every row holding 1 becomes 0. Rows
    ''' with other values are untouched. "Status".ToUpper gives the STATUS column name used by the
    ''' other grid handlers, and RefreshData runs after each changed row.
    ''' </summary>
    Private Sub ChlSelectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChlSelectall.Click
        If ChlSelectall.CheckState = CheckState.Unchecked Then
            For iloop As Integer = 0 To gvCandidate.RowCount - 1
                If gvCandidate.GetRowCellValue(iloop, "Status".ToUpper) = 0 Then
                    gvCandidate.SetRowCellValue(iloop, "Status".ToUpper, 1)
                    gvCandidate.RefreshData()
                End If
            Next
        ElseIf ChlSelectall.CheckState = CheckState.Checked Then
            For iloop As Integer = 0 To gvCandidate.RowCount - 1
                If gvCandidate.GetRowCellValue(iloop, "Status".ToUpper) = 1 Then
                    gvCandidate.SetRowCellValue(iloop, "Status".ToUpper, 0)
                    gvCandidate.RefreshData()
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each menu item passes a fixed target code to Moveto. Codes 1, 11, 61, 2, 21, 62, 7, 71, 64,
    ''' 3 and 31 all appear among the curstatus values DeleteProc branches on; 63 does not.
    ''' </summary>
    Private Sub movebar1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar1.ItemClick
        Moveto(1)
    End Sub
    Private Sub movebar11_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar11.ItemClick
        Moveto(11)
    End Sub
    Private Sub movebar61_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar61.ItemClick
        Moveto(61)
    End Sub
    Private Sub movebar2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar2.ItemClick
        Moveto(2)
    End Sub
    Private Sub movebar21_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar21.ItemClick
        Moveto(21)
    End Sub
    Private Sub movebar62_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar62.ItemClick
        Moveto(62)
    End Sub
    Private Sub movebar7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar7.ItemClick
        Moveto(7)
    End Sub
    Private Sub movebar71_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar71.ItemClick
        Moveto(71)
    End Sub
    Private Sub movebar64_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar64.ItemClick
        Moveto(64)
    End Sub
    Private Sub movebar3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar3.ItemClick
        Moveto(3)
    End Sub
    Private Sub movebar31_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar31.ItemClick
        Moveto(31)
    End Sub
    Private Sub movebar63_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles movebar63.ItemClick
        Moveto(63)
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult closes the form when it is shown modally and returns OK to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' cmdMoveto's final state depends on the row count after Showcandidate reloads the grid: an
    ''' empty grid disables it, and any rows enable it.
    ''' </summary>
    Private Sub PIntRG2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIntRG2.SelectedIndexChanged
        cmdAdd.Enabled = True

        If PIntRG2.SelectedIndex = 0 Then
            cmdMoveto.Enabled = False
        End If
        Showcandidate()
        If gvCandidate.RowCount <= 0 Then
            cmdMoveto.Enabled = False
        Else
            cmdMoveto.Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' Index 0 shows GroupControl6 and leaves cmdMoveto to the row-count rule. Indexes 1 and 2 hide
    ''' the group, disable cmdMoveto, and list decision schedules with codes 4 and 5.
    ''' </summary>
    Private Sub PDecRG1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDecRG1.SelectedIndexChanged
        cmdAdd.Enabled = True
        Showcandidate()
        If gvCandidate.RowCount <= 0 Then
            cmdMoveto.Enabled = False
        Else
            cmdMoveto.Enabled = True
        End If
        If PDecRG1.SelectedIndex = 0 Then
            GroupControl6.Visible = True
        Else
            GroupControl6.Visible = False
        End If
        Select Case PDecRG1.SelectedIndex
            Case 0
            Case 1
                cmdMoveto.Enabled = False
                showdecschdule(4)
            Case 2
                cmdMoveto.Enabled = False
                showdecschdule(5)
        End Select

    End Sub
    Private Sub PDecRG2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDecRG2.SelectedIndexChanged
        cmdAdd.Enabled = True
        Showcandidate()
        If gvCandidate.RowCount <= 0 Then
            cmdMoveto.Enabled = False
        Else
            cmdMoveto.Enabled = True
        End If
        ' Indexes 0 to 3 show decisions for codes 11, 21, 71 and 31, the same per-round codes
        ' DeleteDecision removes for rounds 1 to 4.
        Select Case PDecRG2.SelectedIndex

            Case 0

                showdecschdule(11)
            Case 1
                showdecschdule(21)
            Case 2
                showdecschdule(71)
            Case 3
                showdecschdule(31)
        End Select
    End Sub
    ''' <summary>
    ''' Applies the same row-count rule as the other radio groups, but leaves cmdAdd unchanged.
    ''' </summary>
    Private Sub PIntRG1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PIntRG1.SelectedIndexChanged
        Showcandidate()
        If gvCandidate.RowCount <= 0 Then
            cmdMoveto.Enabled = False
        Else
            cmdMoveto.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' IntDec switches between 0 and 1, and the Load handler reruns to rebuild the form for the new
    ''' mode. Any other IntDec value changes nothing and does not reload.
    ''' </summary>
    Private Sub cmdSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch.Click
        If IntDec = 0 Then
            IntDec = 1
            frmIntSchld_Load(Nothing, Nothing)
        ElseIf IntDec = 1 Then
            IntDec = 0
            frmIntSchld_Load(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' A mouse-up with x above 3 and y above 24 toggles the focused row's STATUS: 1 becomes 0, and
    ''' any other value becomes 1. The filter row is skipped, and exceptions are swallowed without a
    ''' message.
    ''' </summary>
    Private Sub gvCandidate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvCandidate.MouseUp
        Try
            If e.X > 3 And e.Y > 24 Then
                If gvCandidate.IsFilterRow(gvCandidate.FocusedRowHandle) Then Exit Sub
                If gvCandidate.GetRowCellValue(gvCandidate.FocusedRowHandle, "STATUS") = 1 Then
                    gvCandidate.SetRowCellValue(gvCandidate.FocusedRowHandle, "STATUS", 0)
                Else
                    gvCandidate.SetRowCellValue(gvCandidate.FocusedRowHandle, "STATUS", 1)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Key value 32 is the space bar. It toggles STATUS on the focused row like a click, except
    ''' when the STATUS column is focused, where the key is left to the grid, or when the handle is
    ''' negative, which marks a non-data row.
    ''' </summary>
    Private Sub gvCandidate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvCandidate.KeyDown
        If e.KeyValue = 32 Then
            If gvCandidate.FocusedColumn Is gvCandidate.Columns("STATUS") Then Exit Sub
            If gvCandidate.FocusedRowHandle < 0 Then Exit Sub
            If gvCandidate.GetRowCellValue(gvCandidate.FocusedRowHandle, "STATUS") = 1 Then
                gvCandidate.SetRowCellValue(gvCandidate.FocusedRowHandle, "STATUS", 0)
            Else
                gvCandidate.SetRowCellValue(gvCandidate.FocusedRowHandle, "STATUS", 1)
            End If
        End If
    End Sub
End Class
