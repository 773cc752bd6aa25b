Option Strict Off
Option Explicit On
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class FrmERPositonEntry
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Saves the vacancy shown on the form. Checks run in order and the first failure shows its
    ''' message, moves focus to the offending control and exits before any database work. Then,
    ''' inside one transaction, it inserts or updates the VACANCY row, rewrites its invoice row and
    ''' re-inserts the selected requirement rows. On success it sets ChangeInVacancy and returns
    ''' DialogResult OK.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Dim RsVacancy As DifferentDatabase
        Dim strSql As String
        Dim maxno, VCCode As Integer
        Dim txnStatus1, txnstatus2, txnstatus3, blnworktype As Boolean
        Dim shtQual As Short
        Dim i, j As Integer
        Dim strSelect, strWorkType, strMatchResult, strSiteStatus As String
        Dim shtCountClosedVacancy, shtCountFillQualify As Short

        strSiteStatus = ""

        'VALIDATING MASTER PAGE CONTROLS
        If Not Validentry(txtClName, "A35") Then Exit Sub
        ' Each Validentry call gets a control and a message code, and a False result stops the
        ' save. Because the calls run in this order, only the first bad field is reported.
        If Not Validentry(txtContactPer, "A121") Then Exit Sub
        If Not Validentry(txtJobTitle, "A122") Then Exit Sub
        If Not Validentry(txtPositionLevel, "A112") Then Exit Sub
        If Not Validentry(txtLocation, "A37") Then Exit Sub
        ' Salary is only checked for empty text. A non-numeric entry passes here, and Val later
        ' stores its leading number, so "12k" is saved as 12 and "abc" as 0.
        If txtSalary.Text = "" Then
            MyCon.InformationMessage(Message("A114"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1) : txtSalary.Focus() : Exit Sub
        End If

        ' The text is trimmed, so a status made only of spaces counts as empty.
        If cmbPosStatus.Text.Trim = "" Then
            MyCon.InformationMessage(Message("A151"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1) : cmbPosStatus.Focus() : Exit Sub
        End If

        ' The range check runs only when the maximum is above zero. For example, min 5 and max 3
        ' is rejected and the maximum is cleared. A blank or 0 maximum gives Val 0, so the check
        ' is skipped and any minimum is accepted.
        If Val(txtMaxExp.Text) > 0.0# Then
            If Val(txtMaxExp.Text) < Val(txtMinEXp.Text) Then
                MyCon.InformationMessage(Message("A152"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1) : txtMaxExp.Text = "" : txtMaxExp.Focus() : Exit Sub
            End If
        End If

        ' Both dates are formatted as zero-padded, year-first strings, which sort in the same
        ' order as the dates, so comparing the strings compares the dates. A tentative date equal
        ' to the request date passes.
        If Format(dtpTentativeDate.EditValue, "yyyy/MM/dd") < Format(dtpReqdate.EditValue, "yyyy/MM/dd") Then
            MyCon.InformationMessage(Message("A116"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            tbRequirement.SelectedTabPageIndex = 0
            dtpTentativeDate.Focus()
            Exit Sub
        End If
        'CHECING AT LEAST ONE WORK TYPE IS CHECKED OR NOT
        For shtQual = 0 To 3
            ' Only indices 0 to 3 are examined, so the list must hold at least four items or the
            ' indexing throws.
            If lstWorkType.Items(shtQual).CheckState = CheckState.Checked Then
                blnworktype = True
                Exit For
            End If
        Next

        If blnworktype = False Then
            MyCon.InformationMessage(Message("A101"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            tbRequirement.SelectedTabPageIndex = 0
            lstWorkType.Focus()
            Exit Sub
        End If

        ' Each checked value is prepended, so the result is reversed and ends with a comma. For
        ' example, with items 0 and 2 checked and values A and C, the loop builds "A," and then
        ' "C,A,". strWorkType starts as Nothing, which concatenates as empty.
        For j = 0 To 3
            If lstWorkType.Items(j).CheckState = CheckState.Checked Then
                strWorkType = CType(lstWorkType.Items(j).Value & "," & strWorkType, String)
            End If
        Next

        'CHECKING A QUALIFICATION IS ADDED OR NOT
        shtQual = 0
        ' Rows of the DEGM table in the dataset ds with STATUS = 1 are the selected
        ' qualifications. At least one is required, and the same flag decides which rows are saved
        ' later.
        For i = 0 To (ds.Tables("DEGM").Rows.Count - 1)
            If ds.Tables("DEGM").Rows(i).Item("STATUS") = 1 Then
                shtQual = shtQual + 1
            End If
        Next
        If shtQual <= 0 Then
            MyCon.InformationMessage(Message("A102") & "qualification.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            tbRequirement.SelectedTabPageIndex = 1
            tbOtherReq.SelectedTabPageIndex = 0
            grdQual.Focus() : Exit Sub
        End If
        'VALIDATING VACANCY INVOICE
        If rgb_perFlat.SelectedIndex = 0 Then 'PERCENTAGE BASED
            ' Percentage mode needs both an amount and a rate type, while flat mode needs only an
            ' amount. Any other index, such as no selection, skips both checks.
            If txtPerAmount.Text = "" Then
                MyCon.InformationMessage(Message("A104") & " percentage amount.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                tbRequirement.SelectedTabPageIndex = 2 : txtPerAmount.Focus() : Exit Sub
            End If
            If cmbPertype.Text = "" Then
                MyCon.InformationMessage(Message("A102") & "rate type.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                tbRequirement.SelectedTabPageIndex = 2 : cmbPertype.Focus() : Exit Sub
            End If
        ElseIf rgb_perFlat.SelectedIndex = 1 Then 'FLAT_BASED
            If txtFlatAmount.Text = "" Then
                MyCon.InformationMessage(Message("A104") & " flat amount.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                tbRequirement.SelectedTabPageIndex = 2 : txtFlatAmount.Focus() : Exit Sub
            End If
        End If

        Try
            ' A transaction is opened only if none is active. txnStatus1 records that this method
            ' owns it, so commit and rollback below happen only then, and an outer transaction is
            ' left to its owner.
            If MyCon.blnTran = False Then
                MyCon.BeginTran()
                txnStatus1 = True
            End If

            'CHECKING STATUS
            If Rqpcode = 0 And ClCode = 0 Then
                strMatchResult = ""
                ' The value returned for VACANCY.RQPCODE becomes the new row's key and, through
                ' VCCode, the key of every child row inserted below.
                maxno = MyCon.GetMaximumFromDatabase("VACANCY", "RQPCODE")

                'STORING THE CODE FOR SAVING IN VACANCY OTHER REQUIREMENT TABLES
                VCCode = maxno

                'INSERTING MASTER VACANCY
                If txtMaxExp.Text.Trim = "" And txtMinEXp.Text.Trim = "" Then

                    ' Three insert variants differ only in the experience columns. With both
                    ' experience fields blank, MINEXPYR and MAXEXPYR are omitted. Text values go
                    ' through ReplaceStr, and tags and numbers go through Val, so an empty tag is
                    ' stored as 0. DFLAG is 1, LASTUPDATED is today, and PAYPACKUNIT holds the
                    ' cmbPerAnnum index as quoted text.
                    strSql = _
                     " INSERT INTO VACANCY" & _
                     "(RQPCODE, CLCODE, RQPOSITION, RQPOSLOC, NOOFPOS, RQLEVEL, POSROLE," & _
                     "  PAYPACKG, POSSTATUS, TENTTIME,LASTUPDATED, DFLAG, REQDATE, REQUIRESKILLS, " & _
                     " PAYPACKUNIT, JOBTYPE, CONTACTID)" & _
                     "VALUES( " & maxno & "," _
                             & Val(txtClName.Tag) & ",'" & ReplaceStr(txtJobTitle.Text) & "'," _
                             & Val(txtLocation.Tag) & "," _
                             & spNoPos.Value & "," & Val(txtPositionLevel.Tag) & ", '" _
                             & ReplaceStr(memSearch.Text) & "'," & Val(txtSalary.Text) & ",'" _
                             & ReplaceStr(cmbPosStatus.Text) & "', " _
                             & " '" & Format(dtpTentativeDate.DateTime, "yyyy-MM-dd") & "','" _
                             & Format(Now.Date, "yyyy-MM-dd") & "',1,'" _
                             & Format(dtpReqdate.DateTime, "yyyy-MM-dd") & "',   '" & ReplaceStr(memReqSkills.Text) & "','" _
                             & cmbPerAnnum.SelectedIndex & "','" & strWorkType & "'," & Val(txtContactPer.Tag) & ")"

                ElseIf txtMaxExp.Text.Trim <> "" Then
                    ' When a maximum is given, both columns are written, so a blank minimum is
                    ' stored as 0 by Val.
                    strSql = _
                 " INSERT INTO VACANCY" & _
                 "(RQPCODE, CLCODE, RQPOSITION, RQPOSLOC, NOOFPOS, RQLEVEL, MINEXPYR, MAXEXPYR, POSROLE," & _
                 "  PAYPACKG, POSSTATUS, TENTTIME,LASTUPDATED, DFLAG, REQDATE, REQUIRESKILLS, " & _
                 " PAYPACKUNIT, JOBTYPE, CONTACTID)" & _
                 "VALUES( " & maxno & "," _
                         & Val(txtClName.Tag) & ",'" & ReplaceStr(txtJobTitle.Text) & "'," _
                         & Val(txtLocation.Tag) & "," _
                         & spNoPos.Value & "," & Val(txtPositionLevel.Tag) & "," _
                         & Val(txtMinEXp.Text) & ", " & Val(txtMaxExp.Text) & ",'" _
                         & ReplaceStr(memSearch.Text) & "'," & Val(txtSalary.Text) & ",'" _
                         & ReplaceStr(cmbPosStatus.Text) & "', " _
                         & " '" & Format(dtpTentativeDate.DateTime, "yyyy-MM-dd") & "','" _
                         & Format(Now.Date, "yyyy-MM-dd") & "',1,'" _
                         & Format(dtpReqdate.DateTime, "yyyy-MM-dd") & "',   '" & ReplaceStr(memReqSkills.Text) & "','" _
                         & cmbPerAnnum.SelectedIndex & "','" & strWorkType & "'," & Val(txtContactPer.Tag) & ")"

                ElseIf txtMinEXp.Text.Trim <> "" And txtMaxExp.Text.Trim = "" Then
                    ' When only a minimum is given, MAXEXPYR is left out of the column list.
                    strSql = _
               " INSERT INTO VACANCY" & _
               "(RQPCODE, CLCODE, RQPOSITION, RQPOSLOC, NOOFPOS, RQLEVEL, MINEXPYR, POSROLE," & _
               "  PAYPACKG, POSSTATUS, TENTTIME,LASTUPDATED, DFLAG, REQDATE, REQUIRESKILLS, " & _
               " PAYPACKUNIT, JOBTYPE, CONTACTID)" & _
               "VALUES( " & maxno & "," _
                       & Val(txtClName.Tag) & ",'" & ReplaceStr(txtJobTitle.Text) & "'," _
                       & Val(txtLocation.Tag) & "," _
                       & spNoPos.Value & "," & Val(txtPositionLevel.Tag) & "," _
                       & Val(txtMinEXp.Text) & ", '" _
                       & ReplaceStr(memSearch.Text) & "'," & Val(txtSalary.Text) & ",'" _
                       & ReplaceStr(cmbPosStatus.Text) & "', " _
                       & " '" & Format(dtpTentativeDate.DateTime, "yyyy-MM-dd") & "','" _
                       & Format(Now.Date, "yyyy-MM-dd") & "',1,'" _
                       & Format(dtpReqdate.DateTime, "yyyy-MM-dd") & "',   '" & ReplaceStr(memReqSkills.Text) & "','" _
                       & cmbPerAnnum.SelectedIndex & "','" & strWorkType & "'," & Val(txtContactPer.Tag) & ")"
                End If

                MyCon.ExecuteNonQuery(strSql)

                'DELETING VACANCY INVOICING BEFORE INSERTING
                MyCon.ExecuteNonQuery("Delete  from VACANCY_INVOICE where RQPCODE = " & maxno & "")

                'INSERTING VACANCY INVOICING
                strSql = "INSERT INTO VACANCY_INVOICE " & _
                        "(RQPCODE,PERFLAG,AMOUNT,PERTYPE) VALUES" & _
                         "(" & maxno & "," & rgb_perFlat.SelectedIndex & "," & _
                          IIf(rgb_perFlat.SelectedIndex = 0, _
                          Val(txtPerAmount.Text), Val(txtFlatAmount.Text)) & "," & _
                          cmbPertype.SelectedIndex & ") "
                ' IIf stores the percentage amount when index 0 is selected and the flat amount
                ' otherwise. PERTYPE always gets the cmbPertype index, even in flat mode, and that
                ' index is -1 when nothing is selected.
                MyCon.ExecuteNonQuery(strSql)

            ElseIf Rqpcode <> 0 And ClCode <> 0 Then

                ' An edit keeps the existing code, so the child rows are re-created under the same
                ' RQPCODE.
                VCCode = Rqpcode

                ' Unlike the insert, the update always writes both experience columns, so a blank
                ' field becomes 0. The row is matched on Rqpcode and on txtClName.Tag, not on
                ' ClCode.
                strSql = _
                  "UPDATE  VACANCY SET  " _
                          & " RQPOSITION ='" & ReplaceStr(txtJobTitle.Text) _
                          & "', RQPOSLOC =" & Val(txtLocation.Tag) _
                          & ", NOOFPOS = " & spNoPos.Value _
                          & ", RQLEVEL =" & Val(txtPositionLevel.Tag) _
                          & ", MINEXPYR =" & Val(txtMinEXp.Text.Trim) _
                          & ", MAXEXPYR =" & Val(txtMaxExp.Text.Trim) _
                          & ", POSROLE ='" & ReplaceStr(memSearch.Text) _
                          & "', PAYPACKG =" & Val(txtSalary.Text) _
                          & ",  POSSTATUS ='" & ReplaceStr(cmbPosStatus.Text) _
                          & "', TENTTIME = '" & Format(dtpTentativeDate.DateTime, "yyyy-MM-dd") _
                          & "', LASTUPDATED = '" & Format(Now.Date, "yyyy-MM-dd") _
                          & "', REQDATE ='" & Format(dtpReqdate.DateTime, "yyyy-MM-dd") _
                          & "', REQUIRESKILLS =  '" & ReplaceStr(memReqSkills.Text) _
                          & "', PAYPACKUNIT = '" & cmbPerAnnum.SelectedIndex _
                          & "', JOBTYPE = '" & strWorkType _
                          & "', CONTACTID = " & Val(txtContactPer.Tag) _
                          & " where RQPCODE = '" & Rqpcode & "'  and CLCODE =" & Val(txtClName.Tag) & " "


                MyCon.ExecuteNonQuery(strSql)

                ' NOOFPOS is read back after the update and compared with the number of
                ' SHORTLISTED rows whose curstatus is '41' for this client and vacancy. Both
                ' scalar results are converted to Short because Option Strict is off.
                shtCountFillQualify = MyCon.ExecuteScalar(" Select VACANCY.noofpos from VACANCY where VACANCY.rqpcode=" & Rqpcode & " and " _
                          & " CLCODE =" & ClCode & "")

                shtCountClosedVacancy = MyCon.ExecuteScalar("Select count(SHORTLISTED.cntcode) from SHORTLISTED where SHORTLISTED.curstatus ='41'" _
                          & "and  CLCODE =" & ClCode & " AND RQCLCODE =" & Rqpcode & " ")

                ' When the counts match, for example NOOFPOS 2 and two matching rows, POSSTATUS is
                ' forced to 'Closed', overriding the status just saved from cmbPosStatus.
                If shtCountFillQualify = shtCountClosedVacancy Then

                    strSelect = "update  VACANCY set  VACANCY.posstatus = 'Closed'" _
                                & " where VACANCY.clcode = " _
                                & ClCode & " and VACANCY.rqpcode=" & Rqpcode & ""

                    MyCon.ExecuteNonQuery(strSelect)

                End If

                'DELETING OTHER REQUIREMENTS
                MyCon.ExecuteNonQuery("Delete  from VACANCY_EDU where RQPCODE = '" & Rqpcode & "'")
                ' The child requirement rows are deleted so the loops below can re-insert the
                ' current selection without leaving old rows behind. A new vacancy has no such
                ' rows, so that branch skips these deletes.
                MyCon.ExecuteNonQuery("Delete  from VACANCY_SUB where RQPCODE = '" & Rqpcode & "'")
                MyCon.ExecuteNonQuery("Delete  from VACANCY_INDTYPE where RQPCODE = '" & Rqpcode & "'")
                MyCon.ExecuteNonQuery("Delete  from VACANCY_LOC where RQPCODE = '" & Rqpcode & "'")


                'DELETING VACANCY INVOICING BEFORE INSERTING
                MyCon.ExecuteNonQuery("Delete  from VACANCY_INVOICE where RQPCODE = '" & Rqpcode & "'")

                'INSERTING VACANCY INVOICING
                strSql = "INSERT INTO VACANCY_INVOICE " & _
                        "(RQPCODE,PERFLAG,AMOUNT,PERTYPE) VALUES" & _
                         "(" & Rqpcode & "," & rgb_perFlat.SelectedIndex & "," & _
                          IIf(rgb_perFlat.SelectedIndex = 0, _
                          Val(txtPerAmount.Text), Val(txtFlatAmount.Text)) & "," & _
                          cmbPertype.SelectedIndex & ") "
                ' The invoice row is replaced the same way as for a new vacancy, keyed by the
                ' existing Rqpcode.
                MyCon.ExecuteNonQuery(strSql)

            End If
            ' Each selected row in the DEGM, MJDM, INDU and STCT tables becomes one child row
            ' under VCCode, with its CODE value. TRNNO is fetched separately for each row, after
            ' the previous insert has already run in the same transaction.
            For i = 0 To (ds.Tables("DEGM").Rows.Count - 1)
                If ds.Tables("DEGM").Rows(i).Item("STATUS") = 1 Then
                    'INSERTING MASTER VACANCY-QUALIFICATION
                    strSql = "Insert Into VACANCY_EDU (RQPCODE,RQQUALF,TRNNO) VALUES(" & VCCode & " ," _
                        & ds.Tables("DEGM").Rows(i).Item("CODE") _
                        & "," & MyCon.GetMaximumFromDatabase("VACANCY_EDU", "TRNNO") & ") "
                    MyCon.ExecuteNonQuery(strSql)
                End If
            Next

            For j = 0 To (ds.Tables("MJDM").Rows.Count - 1)
                If ds.Tables("MJDM").Rows(j).Item("STATUS") = 1 Then
                    strSql = "Insert Into VACANCY_SUB (RQPCODE,RQSUBJECT,TRNNO) VALUES(" & VCCode & " ," _
                        & ds.Tables("MJDM").Rows(j).Item("CODE") _
                        & "," & MyCon.GetMaximumFromDatabase("VACANCY_SUB", "TRNNO") & ") "
                    MyCon.ExecuteNonQuery(strSql)
                End If
            Next


            For j = 0 To (ds.Tables("INDU").Rows.Count - 1)
                If ds.Tables("INDU").Rows(j).Item("STATUS") = 1 Then
                    strSql = "Insert Into VACANCY_INDTYPE (RQPCODE,RQINDUTYPE,TRNNO) VALUES(" & VCCode & " ," _
                        & ds.Tables("INDU").Rows(j).Item("CODE") _
                        & "," & MyCon.GetMaximumFromDatabase("VACANCY_INDTYPE", "TRNNO") & ") "
                    MyCon.ExecuteNonQuery(strSql)
                End If
            Next


            For j = 0 To (ds.Tables("STCT").Rows.Count - 1)
                If ds.Tables("STCT").Rows(j).Item("STATUS") = 1 Then
                    strSql = "Insert Into VACANCY_LOC (RQPCODE,RQLOCPREF,TRNNO) VALUES(" & VCCode & " ," _
                        & ds.Tables("STCT").Rows(j).Item("CODE") _
                        & "," & MyCon.GetMaximumFromDatabase("VACANCY_LOC", "TRNNO") & ") "
                    MyCon.ExecuteNonQuery(strSql)
                End If
            Next
            ' The commit happens only when this method opened the transaction. ChangeInVacancy and
            ' DialogResult OK are set only after every statement has succeeded, and setting
            ' DialogResult on a modally shown form closes it.
            If txnStatus1 = True Then MyCon.CommitTran()
            ChangeInVacancy = True
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Any failure rolls back only a transaction this method owns and shows the exception
            ' text. DialogResult is not set, so the form stays open with its entries intact.
            If txnStatus1 = True Then MyCon.RollbackTran()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        Finally
            ' optimizeMemory runs after both success and failure. It does not run after a
            ' validation exit, because those return before the Try block.
            optimizeMemory()
        End Try
    End Sub
End Class
