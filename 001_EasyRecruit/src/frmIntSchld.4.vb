' Drives the scheduling and decision actions of the interview screen for one vacancy, identified
' by Clcode and ReqCode. The add button runs in one of two modes. In one it gathers ticked
' candidates and opens the interview-entry dialog; in the other it checks their placement and
' opens the decision dialog. Either way the lists are refreshed when the dialog returns OK. The
' move button opens a popup whose items are trimmed to the current radio-group selection, and
' Moveto applies the chosen move to every ticked row. All of these read ticks from the Status
' column of the "V_ShortListed1" table in ds, branch on IntDec and the radio groups, and run their
' queries through MyCon.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Partial Public Class frmIntSchld
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Or evaluates both tests, and the caption can override IntDec: a caption of "Make
        ' Interview" enters this branch even when IntDec is 1, and any other caption leaves the
        ' choice to IntDec alone.
        If cmdAdd.Text = "Make Interview" Or IntDec = 0 Then
            Dim NumofPos, Short_list_count, Combined_list_count, Remaining_pos, intcode As Int16
            Dim str As String
            ' NumofPos is the vacancy's number of positions. The two counts below are this
            ' vacancy's shortlisted candidates at status '41' and at status '4', with the client
            ' and requisition codes both filtering.
            NumofPos = MyCon.ExecuteScalar(" Select VACANCY.noofpos from VACANCY where VACANCY.rqpcode=" & ReqCode & " and  CLCODE =" & Clcode & "")
            Short_list_count = MyCon.ExecuteScalar("Select count(SHORTLISTED.cntcode) from SHORTLISTED where SHORTLISTED.curstatus ='41'and  CLCODE =" & Clcode & " AND RQCLCODE =" & ReqCode & " ")
            Combined_list_count = MyCon.ExecuteScalar("Select count(SHORTLISTED.cntcode) from SHORTLISTED where SHORTLISTED.curstatus ='4'and  CLCODE =" & Clcode & " AND RQCLCODE =" & ReqCode & " ")
            Remaining_pos = NumofPos - (Short_list_count + Combined_list_count)
            str = ""

            ' The subquery picks this vacancy's status '4' candidates. The outer count keeps those
            ' that also have a status 41 row whose rqclcode differs from ReqCode, and it has no
            ' client filter of its own.
            str = "select count(cntcode) from SHORTLISTED where cntcode in (Select SHORTLISTED.cntcode from SHORTLISTED where SHORTLISTED.curstatus ='4'and  CLCODE =" & Clcode & " AND RQCLCODE =" & ReqCode & ") and curstatus = 41 and rqclcode <>" & ReqCode & " "
            intcode = MyCon.ExecuteScalar(str)

            ' Candidates decided ('4') here who also sit at status 41 on another vacancy are
            ' subtracted. Example: 3 positions, 1 at '41', 3 at '4' of whom 1 is 41 elsewhere
            ' gives 1 + 3 - 1 = 3, so scheduling stops. Any total at or above that stops here.
            If Combined_list_count + Short_list_count - intcode >= NumofPos Then
                ' The capacity check runs before any tick is read, so this message appears even
                ' when nothing is ticked.
                MyCon.InformationMessage("All candidates are already selected for this position.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Return
            End If
            Dim alst As New ArrayList
            ' Loops over the rows of the "V_ShortListed1" table itself, so sorting or filtering
            ' the grid does not change which rows are read. A Status of 1 marks a ticked row.
            For i As Integer = 0 To ds.Tables("V_ShortListed1").Rows.Count - 1
                If ds.Tables("V_ShortListed1").Rows(i).Item("Status") = 1 Then
                    alst.Add(ds.Tables("V_ShortListed1").Rows(i).Item("Cntcode"))
                End If
            Next
            ' With no ticked row, message A133 is shown and no dialog opens.
            If alst.Count = 0 Then
                MyCon.InformationMessage(Message("A133"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Return
            End If
            '1 for 1st interview status 2 for second int..
            Dim intstatus As Integer
            Dim action As Integer
            ' Both PIntRG1 choices map PIntRG2 the same way. Index 0 gives status 11 and action 0,
            ' 1 gives 21 and 1, 2 gives 71 and 3, and 3 gives 31 and 2, so the action numbers do
            ' not follow the status order. If PIntRG1 is neither 0 nor 1, or PIntRG2 is outside 0
            ' to 3, both values stay 0.
            If PIntRG1.SelectedIndex = 0 Then
                Select Case PIntRG2.SelectedIndex
                    Case 0
                        intstatus = 11
                        action = 0
                    Case 1
                        intstatus = 21
                        action = 1
                    Case 2
                        intstatus = 71
                        action = 3
                    Case 3
                        intstatus = 31
                        action = 2
                End Select
            ElseIf PIntRG1.SelectedIndex = 1 Then
                Select Case PIntRG2.SelectedIndex
                    Case 0
                        intstatus = 11
                        action = 0
                    Case 1
                        intstatus = 21
                        action = 1
                    Case 2
                        intstatus = 71
                        action = 3
                    Case 3
                        intstatus = 31
                        action = 2
                End Select
            End If

            ' The entry dialog receives the ticked codes and the derived action and status. Only
            ' an OK result reloads the candidate grid and the schedule, through ShowSchdule(-1).
            ' The form is disposed whatever the result, and in this branch optimizeMemory follows.
            Dim frm As New frmIntSchldEntry(action, alst, ReqCode, Clcode, intstatus)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Showcandidate()
                ShowSchdule(-1)
            End If
            frm.Dispose() : optimizeMemory()
        ElseIf cmdAdd.Text = "Make Decision" Or IntDec = 1 Then
            Dim alst As New ArrayList
            Dim Mail As Boolean = False
            For i As Integer = 0 To gvCandidate.RowCount - 1
                If ds.Tables("V_ShortListed1").Rows(i).Item("Status") = 1 Then
                    alst.Add(ds.Tables("V_ShortListed1").Rows(i).Item("Cntcode"))
                End If
            Next

            ' Decision option 2 ignores the ticks and works on the grid's focused row only, taking
            ' its CNTCODE. A Nothing or DBNull value leaves the list empty, which the check below
            ' catches.
            If PDecRG1.SelectedIndex = 2 Then
                alst.Clear()
                Dim focusedCode As Object = gvCandidate.GetRowCellValue(gvCandidate.FocusedRowHandle, "CNTCODE")
                If focusedCode IsNot Nothing AndAlso Not IsDBNull(focusedCode) Then
                    alst.Add(focusedCode)
                End If
            End If

            ' Also reached when option 2 adds the focused row, so an empty list here means no
            ' ticks in options 0 and 1, or no valid focused row in option 2.
            If alst.Count = 0 Then
                MyCon.InformationMessage(Message("A133"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Return
            End If

            Dim str As String = ""
            ' Any candidate whose CANDIDATE.status trims to "Placed" aborts the whole decision,
            ' even when the others are not placed. The message is A202 for a single candidate and
            ' a general text for several.
            For i As Int16 = 0 To alst.Count - 1
                str = "select CANDIDATE.status from CANDIDATE WHERE CNTCODE =" & alst(i) & ""
                Dim status As String = MyCon.ExecuteScalar(str)
                If status.Trim = "Placed" Then
                    If alst.Count = 1 Then
                        MyCon.InformationMessage(Message("A202"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Else
                        MyCon.InformationMessage(" One or more candidates are already placed with another client.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    End If

                    Return
                End If
            Next

            Dim intstatus As Integer = 0
            ' Option 0 maps PDecRG2 indexes 0 to 3 onto 11, 21, 71 and 31, option 1 always uses 4,
            ' and option 2 derives the status from the candidate's recorded history. Any selection
            ' not covered leaves intstatus at 0.
            Select Case PDecRG1.SelectedIndex
                Case 0
                    Select Case PDecRG2.SelectedIndex
                        Case 0
                            intstatus = 11
                        Case 1
                            intstatus = 21
                        Case 2
                            intstatus = 71
                        Case 3
                            intstatus = 31
                    End Select

                Case 1
                    intstatus = 4

                Case 2
                    ' Mail is set only for option 2 and is handed to the decision dialog.
                    Mail = True
                    str = ""
                    Dim statuscode As Integer
                    ' Only the first code in the list is used, which in option 2 is the focused
                    ' row's code. trnno links that SHORTLISTED row to its SHORTLISTED_DETAILS
                    ' history.
                    str = "select SHORTLISTED.trnno from SHORTLISTED WHERE CLCODE =" & Clcode & " AND RQCLCODE =" & ReqCode & " AND CNTCODE =" & alst(0) & ""
                    statuscode = MyCon.ExecuteScalar(str)
                    str = ""
                    str = "select SHORTLISTED_DETAILS.status as status from SHORTLISTED_DETAILS WHERE SHORTLISTED_DETAILS.trnno =" & statuscode & " and decision= 5 and activeflag=1"
                    Dim prestatus As Integer = MyCon.ExecuteScalar(str)

                    ' A status of 4 on the active decision-5 row is replaced by the status of the
                    ' active decision-4 row. For example, if decision 5 gives 4 and decision 4
                    ' gives 21, intstatus becomes 21. A final value outside 11, 21, 71, 31 and 4
                    ' leaves intstatus at 0.
                    If prestatus = 4 Then
                        prestatus = 0
                        prestatus = MyCon.ExecuteScalar("select SHORTLISTED_DETAILS.status as status from SHORTLISTED_DETAILS WHERE SHORTLISTED_DETAILS.trnno =" & statuscode & " and decision= 4 and activeflag=1")
                    End If
                    If prestatus = 11 Then
                        intstatus = 11
                    ElseIf prestatus = 21 Then
                        intstatus = 21
                    ElseIf prestatus = 71 Then
                        intstatus = 71
                    ElseIf prestatus = 31 Then
                        intstatus = 31
                    ElseIf prestatus = 4 Then
                        intstatus = 4
                    End If
            End Select

            ' On OK the decision schedule for intstatus and the candidate grid are reloaded, and
            ' then the filled-position count is queried again. The dialog is disposed in either
            ' case.
            Dim frm As New frmIntDecision(intstatus, Clcode, ReqCode, alst, Mail)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                showdecschdule(intstatus)
                Showcandidate()

                ' Me.str is the form-level field, not the local str declared in this branch. The
                ' query counts this vacancy's shortlisted rows with JOINFLAG = 1 for the
                ' filled-positions box.
                Me.str = "select count(SHORTLISTED.Cntcode) from SHORTLISTED where SHORTLISTED.clcode=" & Clcode & " and SHORTLISTED.rqclcode= " & ReqCode & " and  SHORTLISTED.JOINFLAG = 1 "
                txtFilledPos.Text = ""
                txtFilledPos.Text = MyCon.ExecuteScalar(Me.str)

            End If
            frm.Dispose()
        End If

    End Sub

    Private Sub cmdMoveto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveto.Click
        Dim count As Int16
        ' The loop stops at the first ticked row, so count is only ever 0 or 1 and just tells
        ' whether any tick exists.
        For i As Integer = 0 To gvCandidate.RowCount - 1
            If ds.Tables("V_ShortListed1").Rows(i).Item("Status") = 1 Then
                count = count + 1
                Exit For
            End If
        Next
        If count = 0 Then
            MyCon.InformationMessage(Message("A133"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Else
            ' The popup opens at the current screen position of the mouse, not at the button.
            ShowSubType(System.Windows.Forms.Control.MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' All twelve movebar items are hidden first so that none stays visible from an earlier call. A
    ''' subset is then shown for the current mode and selection before PopupMenu1 opens at point t.
    ''' </summary>
    Private Sub ShowSubType(ByVal t As Point)
        movebar1.Visibility = BarItemVisibility.Never
        movebar11.Visibility = BarItemVisibility.Never
        movebar61.Visibility = BarItemVisibility.Never
        movebar2.Visibility = BarItemVisibility.Never
        movebar21.Visibility = BarItemVisibility.Never
        movebar62.Visibility = BarItemVisibility.Never
        movebar7.Visibility = BarItemVisibility.Never
        movebar71.Visibility = BarItemVisibility.Never
        movebar64.Visibility = BarItemVisibility.Never
        movebar3.Visibility = BarItemVisibility.Never
        movebar31.Visibility = BarItemVisibility.Never
        movebar63.Visibility = BarItemVisibility.Never
        ' In interview mode with PIntRG1 at 0, index 0 shows nothing, and indexes 1, 2 and 3 show
        ' 3, 6 and 9 items, each set extending the previous one. With PIntRG1 at 1 the sets grow
        ' to 2, 5, 8 and 11 items for indexes 0 to 3.
        If IntDec = 0 Then
            If PIntRG1.SelectedIndex = 0 Then
                Select Case PIntRG2.SelectedIndex
                    Case 0
                    Case 1 '2nd
                        movebar1.Visibility = BarItemVisibility.Always
                        movebar11.Visibility = BarItemVisibility.Always
                        movebar61.Visibility = BarItemVisibility.Always
                    Case 2 '3rd
                        movebar1.Visibility = BarItemVisibility.Always
                        movebar11.Visibility = BarItemVisibility.Always
                        movebar61.Visibility = BarItemVisibility.Always
                        movebar2.Visibility = BarItemVisibility.Always
                        movebar21.Visibility = BarItemVisibility.Always
                        movebar62.Visibility = BarItemVisibility.Always
                    Case 3
                        movebar1.Visibility = BarItemVisibility.Always
                        movebar11.Visibility = BarItemVisibility.Always
                        movebar61.Visibility = BarItemVisibility.Always
                        movebar2.Visibility = BarItemVisibility.Always
                        movebar21.Visibility = BarItemVisibility.Always
                        movebar62.Visibility = BarItemVisibility.Always
                        movebar7.Visibility = BarItemVisibility.Always
                        movebar71.Visibility = BarItemVisibility.Always
                        movebar64.Visibility = BarItemVisibility.Always
                End Select
            ElseIf PIntRG1.SelectedIndex = 1 Then
                Select Case PIntRG2.SelectedIndex
                    Case 0
                        movebar1.Visibility = BarItemVisibility.Always
                        movebar11.Visibility = BarItemVisibility.Always
                    Case 1
                        movebar1.Visibility = BarItemVisibility.Always
                        movebar11.Visibility = BarItemVisibility.Always
                        movebar61.Visibility = BarItemVisibility.Always
                        movebar2.Visibility = BarItemVisibility.Always
                        movebar21.Visibility = BarItemVisibility.Always
                    Case 2
                        movebar1.Visibility = BarItemVisibility.Always
                        movebar11.Visibility = BarItemVisibility.Always
                        movebar61.Visibility = BarItemVisibility.Always
                        movebar2.Visibility = BarItemVisibility.Always
                        movebar21.Visibility = BarItemVisibility.Always
                        movebar62.Visibility = BarItemVisibility.Always
                        movebar7.Visibility = BarItemVisibility.Always
                        movebar71.Visibility = BarItemVisibility.Always
                    Case 3
                        movebar1.Visibility = BarItemVisibility.Always
                        movebar11.Visibility = BarItemVisibility.Always
                        movebar61.Visibility = BarItemVisibility.Always
                        movebar2.Visibility = BarItemVisibility.Always
                        movebar21.Visibility = BarItemVisibility.Always
                        movebar62.Visibility = BarItemVisibility.Always
                        movebar7.Visibility = BarItemVisibility.Always
                        movebar71.Visibility = BarItemVisibility.Always
                        movebar64.Visibility = BarItemVisibility.Always
                        movebar3.Visibility = BarItemVisibility.Always
                        movebar31.Visibility = BarItemVisibility.Always
                End Select
            End If

        ElseIf IntDec = 1 Then

            ' Decision mode offers items only for PDecRG1 option 0, showing 1, 4, 7 and 10 items
            ' for PDecRG2 indexes 0 to 3. Options 1 and 2 open the popup with every item hidden.
            Select Case PDecRG1.SelectedIndex
                Case 0
                    Select Case PDecRG2.SelectedIndex
                        Case 0
                            movebar1.Visibility = BarItemVisibility.Always
                        Case 1
                            movebar1.Visibility = BarItemVisibility.Always
                            movebar11.Visibility = BarItemVisibility.Always
                            movebar61.Visibility = BarItemVisibility.Always
                            movebar2.Visibility = BarItemVisibility.Always
                        Case 2
                            movebar1.Visibility = BarItemVisibility.Always
                            movebar11.Visibility = BarItemVisibility.Always
                            movebar61.Visibility = BarItemVisibility.Always
                            movebar2.Visibility = BarItemVisibility.Always
                            movebar21.Visibility = BarItemVisibility.Always
                            movebar62.Visibility = BarItemVisibility.Always
                            movebar7.Visibility = BarItemVisibility.Always
                        Case 3
                            movebar1.Visibility = BarItemVisibility.Always
                            movebar11.Visibility = BarItemVisibility.Always
                            movebar61.Visibility = BarItemVisibility.Always
                            movebar2.Visibility = BarItemVisibility.Always
                            movebar21.Visibility = BarItemVisibility.Always
                            movebar62.Visibility = BarItemVisibility.Always
                            movebar7.Visibility = BarItemVisibility.Always
                            movebar71.Visibility = BarItemVisibility.Always
                            movebar64.Visibility = BarItemVisibility.Always
                            movebar3.Visibility = BarItemVisibility.Always
                    End Select
                Case 1
                Case 2
            End Select
        End If

        PopupMenu1.ShowPopup(BarManager1, t)
        optimizeMemory()
    End Sub

    ''' <summary>
    ''' After a Yes to confirmation A142, DeleteProc is called once per ticked row with a status
    ''' label, Candidateby and that row's CNTCODE. The lists are then refreshed through the
    ''' selection-changed handlers.
    ''' </summary>
    Private Sub Moveto(ByVal Candidateby As Short)
        If MyCon.InformationMessage(Message("A142"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Dim i As Integer
            Dim strStatus As String
            ' strStatus depends only on the radio selections, so every ticked row gets the same
            ' label. It is declared outside the loop, and a selection that no case covers passes
            ' Nothing to DeleteProc.
            For i = 0 To ds.Tables("V_ShortListed1").Rows.Count - 1
                If ds.Tables("V_ShortListed1").Rows(i).Item("Status") = 1 Then
                    If IntDec = 0 Then
                        If PIntRG1.SelectedIndex = 0 Then
                            Select Case PIntRG2.SelectedIndex
                                Case 0
                                Case 1 '2nd
                                    strStatus = "Short Listed (2nd Interview)"
                                Case 2 '3rd
                                    strStatus = "Short Listed (3rd Interview)"
                                Case 3
                                    strStatus = "Short Listed (Final Interview)"
                            End Select
                        ElseIf PIntRG1.SelectedIndex = 1 Then
                            Select Case PIntRG2.SelectedIndex
                                Case 0
                                    strStatus = "Not Appeared (1st Interview)"
                                Case 1
                                    strStatus = "Not Appeared (2nd Interview)"
                                Case 2
                                    strStatus = "Not Appeared (3rd Interview)"
                                Case 3
                                    strStatus = "Not Appeared (Final Interview)"
                            End Select
                        End If

                    ElseIf IntDec = 1 Then
                        Select Case PDecRG1.SelectedIndex
                            Case 0
                                Select Case PDecRG2.SelectedIndex
                                    Case 0
                                        strStatus = "Decision Pending (1st Interview)"
                                    Case 1
                                        strStatus = "Decision Pending (2nd Interview)"
                                    Case 2
                                        strStatus = "Decision Pending (3rd Interview)"
                                    Case 3
                                        strStatus = "Decision Pending (Final Interview)"
                                End Select
                            Case 1
                            Case 2
                        End Select
                    End If
                    DeleteProc(strStatus, Candidateby, ds.Tables("V_ShortListed1").Rows(i)("CNTCODE"))
                End If
            Next
            ' The SelectedIndexChanged handlers are called directly with Nothing arguments to
            ' reload the lists after the moves. Both handlers of the active mode run, group 1
            ' before group 2.
            If IntDec = 0 Then
                PIntRG1_SelectedIndexChanged(Nothing, Nothing)
                PIntRG2_SelectedIndexChanged(Nothing, Nothing)
            ElseIf IntDec = 1 Then
                PDecRG1_SelectedIndexChanged(Nothing, Nothing)
                PDecRG2_SelectedIndexChanged(Nothing, Nothing)
            End If
        End If
    End Sub
End Class
