Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class frmCandidate
    Inherits DevExpress.XtraEditors.XtraUserControl


    ''' <summary>
    ''' Validates the candidate form's first tab, then writes the candidate row, its contact row
    ''' and, if the resume file changed, its stored resume text, returning True only when every step
    ''' finishes. Each failed check shows a message, switches to tab 0, focuses the offending
    ''' control and returns False. TCandCode picks the path: 0 means insert under a new key,
    ''' anything else means update of that CntCode. Contact statements run before the candidate
    ''' statement, which runs at the end of the branch. On success EduExpHashTable is reset to carry
    ''' the saved code, and any exception is shown as a message and also yields False.
    ''' </summary>
    Private Function SaveGeneralInfo() As Boolean
        Try
            SetTextValuesInLength(XtraTabPage1)
            ' The return value starts False so every early Exit Function below, and the Catch
            ' path, report failure; only the assignment at the end of the Try turns it True.
            SaveGeneralInfo = False

            ' The placeholder text "[ FIRST NAME ]" counts as empty, compared case-insensitively
            ' after trimming, so an untouched prompt cannot be saved as a name.
            If (Trim(txtFName.Text) = "" Or Trim(txtFName.Text).ToUpper = "[ FIRST NAME ]") Then
                MyCon.InformationMessage(Message("A2"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtFName.Focus()
                Exit Function
            End If
            If (Trim(txtLName.Text) = "" Or Trim(txtLName.Text).ToUpper = "[ LAST NAME ]") Then
                MyCon.InformationMessage(Message("A6"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtLName.Focus()
                Exit Function
            End If
            If (Trim(txtEmail.Text) = "") Then
                MyCon.InformationMessage(Message("A8"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtEmail.Focus()
                Exit Function
            End If

            If Not Regex.Match(Trim(txtEmail.Text), "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$").Success Then
                MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtEmail.Focus()
                Exit Function
            End If

            If (Trim(txtAdd1.Text) = "") Then
                MyCon.InformationMessage(Message("A19"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtAdd1.Focus()
                Exit Function
            End If
            If (Trim(txtCity1.Text) = "") Then
                MyCon.InformationMessage(Message("A98"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtCity1.Focus()
                Exit Function
            End If
            If (Trim(txtState.Text) = "") Then
                MyCon.InformationMessage(Message("A20"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtState.Focus()
                Exit Function
            End If
            If (Trim(txtCountry1.Text) = "") Then
                MyCon.InformationMessage(Message("A21"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtCountry1.Focus()
                Exit Function
            End If

            Dim I As Integer, Tstr As String, WorkType As Boolean
            Dim s As String
            WorkType = False
            ' Builds a list of the indexes of checked work types, each followed by a comma, so
            ' checking items 0 and 2 gives "0,2,"; that string is saved as CrossRef. WorkType
            ' records whether any item was checked.
            For I = 0 To lstWorkType.Items.Count - 1
                If lstWorkType.Items(I).CheckState = CheckState.Checked Then
                    Tstr = Tstr & I & ","
                    WorkType = True
                End If
            Next
            ' Position level is checked before the work-type result is used, so with both missing
            ' the position-level message is the one shown.
            If (Trim(txtPoslvl.Text) = "") Then
                MyCon.InformationMessage(Message("A112"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtPoslvl.Focus()
                Exit Function
            End If

            If Not WorkType Then
                MyCon.InformationMessage(Message("A101"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                lstWorkType.Focus()
                Exit Function
            End If
            ' A lone "." is treated the same as an empty experience value.
            If (Trim(txtExperience.Text) = "" Or Trim(txtExperience.Text) = ".") Then
                MyCon.InformationMessage("Please enter experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                XtraTabControl1.SelectedTabPageIndex = 0
                txtExperience.Focus()
                Exit Function
            Else
                ' With no dot the whole value is years and must be at most 99, so "100" is
                ' rejected and "12" passes.
                If InStr(Trim(txtExperience.Text), ".", CompareMethod.Text) = 0 Then
                    If Val(Trim(txtExperience.Text)) > 99 Then
                        MyCon.InformationMessage("Inappropriate experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        XtraTabControl1.SelectedTabPageIndex = 0
                        txtExperience.Focus()
                        Exit Function
                    End If
                Else
                    Dim FD() As String
                    If Trim(txtExperience.Text) <> "" Then

                        ' With a dot, the part after the first dot may be at most 11 and the part
                        ' before at most 99: "5.11" passes, "5.12" and "100.3" fail, "5." gives 0
                        ' after the dot and passes, and in "1.2.3" only "1" and "2" are checked.
                        FD = Split(txtExperience.Text, ".")
                        If Val(FD(1)) > 11 Then
                            MyCon.InformationMessage("Inappropriate experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                            XtraTabControl1.SelectedTabPageIndex = 0
                            txtExperience.Focus()
                            Exit Function
                        ElseIf Val(FD(0)) > 99 Then
                            MyCon.InformationMessage("Inappropriate experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                            XtraTabControl1.SelectedTabPageIndex = 0
                            txtExperience.Focus()
                            Exit Function
                        End If

                    End If
                End If
            End If

            ' Makes sure the ResumePath folder exists before any resume file handling below.
            Dim DI As New DirectoryInfo(ResumePath)
            If DI.Exists = False Then
                DI.Create()
            End If
            ' A code of 0 marks a candidate not yet stored; the new key comes from
            ' MyCon.GetMaximumFromDatabase on CANDIDATE.CntCode and is kept in TCandCode for the
            ' statements that follow.
            If TCandCode = 0 Then
                'New Record
                TCandCode = MyCon.GetMaximumFromDatabase("CANDIDATE", "CntCode")
                If txtResumePath.Text.Trim() <> "" Then

                    ' If FillRtf returns False the resume path and rich text are cleared and
                    ' RTFResumePath keeps its previous value. Otherwise any existing "<code>.rtf"
                    ' under Data\Resumes is deleted first, because File.Copy without overwrite
                    ' throws when the target exists, and the temp file ERIR\tempER.rtf is copied
                    ' there.
                    If FillRtf(txtResumePath.Text, RTFResume) = False Then

                        txtResumePath.Text = ""
                        RTFResume.Text = ""
                    Else
                        If File.Exists(ApplicationPath + "\Data\Resumes\" & TCandCode & ".rtf") = True Then File.Delete(ApplicationPath + "\Data\Resumes\" & TCandCode & ".rtf")
                        File.Copy(Path.GetTempPath() & "ERIR\tempER.rtf", ApplicationPath + "\Data\Resumes\" & TCandCode & ".rtf")
                        RTFResumePath = ApplicationPath + "\Data\Resumes\" & TCandCode & ".rtf"
                    End If

                End If
                ' Dates go out as yyyy-MM-dd. A last name still showing its placeholder is stored
                ' as an empty string, a DBNull state tag becomes 0, and the country and position
                ' level come from the controls' Tag values through Val.
                s = "INSERT INTO CANDIDATE (CntCode,Prefix,FName,LNAME,DOB,Gender,MaritalStatus,CAdd1,CAdd2,CAdd3,CCity,CState, " & _
                " CPincode,CCountry,HPhone1,OPhone1,Mobile1,email1,CrossRef,RecDate,Status,ResumePath,TotExpYr,PrtCTC,EXPCTC,DFLAG,mname,cposlvl) " & _
                " VALUES (" & TCandCode & ",'" & Replace(Trim(cmbPrefix.Text), "'", "''") & "', " & _
                " '" & ReplaceStr(txtFName.Text) & "', '" & IIf(Trim(txtLName.Text).ToUpper() <> "[ LAST NAME ]", ReplaceStr(txtLName.Text), "") & "' , " & _
                " '" & Format(dtpDOB.EditValue, "yyyy-MM-dd") & "','" & ReplaceStr(cmbGender.Text) & "', " & _
                " '" & ReplaceStr(cmbMaritalStatus.Text) & "','" & ReplaceStr(txtAdd1.Text) & "','" & ReplaceStr(txtAdd2.Text) & "', " & _
                " '" & ReplaceStr(txtAdd3.Text) & "'," & ReplaceStr(txtCity1.Tag) & "," & IIf(IsDBNull(txtState.Tag), 0, txtState.Tag) & ",'" & ReplaceStr(txtPin1.Text) & "', " & _
                " " & Val(txtCountry1.Tag) & ",'" & ReplaceStr(txtHphone.Text) & "','" & ReplaceStr(txtOphone.Text) & "','" & ReplaceStr(txtMobile.Text) & "', " & _
                " '" & ReplaceStr(txtEmail.Text) & "','" & ReplaceStr(Tstr) & "','" & Format(dtpRegDate.EditValue, "yyyy-MM-dd") & "', '" & ReplaceStr(cmbStatus.Text) & "', " & _
                " '" & ReplaceStr(RTFResumePath) & "','" & ReplaceStr(txtExperience.Text) & "'," & Val(txtSalary.Text.Trim()) & "," & Val(txtExpSal.Text.Trim()) & ",1, '" & ReplaceStr(txtSkills.Text) & "'," & Val(txtPoslvl.Tag) & " )"
                Dim S1 As String
                Dim FullName As String
                FullName = Trim(txtFName.Text) & " " & Trim(txtLName.Text)
                ' Val reads only the leading number, so "0" or "0.0" gives "Fresher" while "0.5"
                ' or "3.11" gives "Experienced". This label is written into the contact row's
                ' LNAME column.
                If Val(txtExperience.Text) = 0 Then
                    S1 = "Fresher"
                Else
                    S1 = "Experienced"
                End If

                ' The contact row links back through REFID = TCandCode with CFLAG 2, takes its CID
                ' from MyCon.GetMaximumFromDatabase on CONTACTMASTER, and is executed at once,
                ' before the candidate INSERT held in s runs.
                S1 = "INSERT INTO CONTACTMASTER (CID,REFID,FNAME,LNAME,CONTACTNO,EMAIL,CFLAG,MOBILE) " & _
                " VALUES ( " & MyCon.GetMaximumFromDatabase("CONTACTMASTER", "CID") & "," & TCandCode & ",  '" & ReplaceStr(FullName) & "', '" & S1 & "','" & ReplaceStr(Trim(txtHphone.Text)) & "',  '" & ReplaceStr(txtEmail.Text) & "',2,'" & ReplaceStr(txtMobile.Text) & "')"
                MyCon.ExecuteNonQuery(S1)
                ChangeInContacts = True 'to reload the combobox containing contacts  in transaction contacts
            Else
                'Editing existing record
                If txtResumePath.Text <> "" Then

                    ' Same resume handling as for a new record, but the path is compared without
                    ' trimming.
                    If FillRtf(txtResumePath.Text, RTFResume) = False Then

                        txtResumePath.Text = ""
                        RTFResume.Text = ""
                    Else
                        If File.Exists(ApplicationPath + "\Data\Resumes\" & TCandCode & ".rtf") = True Then File.Delete(ApplicationPath + "\Data\Resumes\" & TCandCode & ".rtf")
                        File.Copy(Path.GetTempPath() & "ERIR\tempER.rtf", ApplicationPath + "\Data\Resumes\" & TCandCode & ".rtf")
                        RTFResumePath = ApplicationPath + "\Data\Resumes\" & TCandCode & ".rtf"
                    End If

                End If


                ' The update writes dates as yyyy/MM/dd and rewrites every column the insert sets
                ' except CntCode, which selects the row.
                s = "UPDATE CANDIDATE SET Prefix = '" & Replace(Trim(cmbPrefix.Text), "'", "''") & "', FName = '" & ReplaceStr(txtFName.Text) & "',  LNAME = '" & IIf(Trim(txtLName.Text).ToUpper() <> "[ LAST NAME ]", ReplaceStr(txtLName.Text), "") & "' , DOB = '" & Format(dtpDOB.EditValue, "yyyy/MM/dd") & "'," & _
                " Gender = '" & Replace(Trim(cmbGender.Text), "'", "''") & "', MaritalStatus = '" & ReplaceStr(cmbMaritalStatus.Text) & "',  CAdd1 = '" & ReplaceStr(txtAdd1.Text) & "', CAdd2 = '" & ReplaceStr(txtAdd2.Text) & "', CAdd3 = '" & ReplaceStr(txtAdd3.Text) & "',  CCity = " & Val(txtCity1.Tag) & ", CState = " & IIf(IsDBNull(txtState.Tag), 0, txtState.Tag) & ", CPincode = '" & ReplaceStr(txtPin1.Text) & "',  CCountry = " & Val(txtCountry1.Tag) & ", HPhone1 = '" & ReplaceStr(txtHphone.Text) & "', OPhone1 = '" & ReplaceStr(txtOphone.Text) & "', " & _
                " Mobile1 = '" & ReplaceStr(txtMobile.Text) & "', email1 = '" & ReplaceStr(txtEmail.Text) & "', CrossRef = '" & ReplaceStr(Tstr) & "', " & _
                " RecDate = '" & Format(dtpRegDate.EditValue, "yyyy/MM/dd") & "', Status = '" & ReplaceStr(cmbStatus.Text) & "', ResumePath = '" & ReplaceStr(RTFResumePath) & "',  TotExpYr= '" & ReplaceStr(txtExperience.Text) & "',PrtCTC = " & Val(txtSalary.Text) & ", EXPCTC = " & Val(txtExpSal.Text) & " ,  DFLAG = 1, mname='" & ReplaceStr(txtSkills.Text) & "',cposlvl=" & Val(txtPoslvl.Tag) & " WHERE (CntCode = " & Val(TCandCode) & ")"
                'delete record from CONTACTMASTER
                Dim S1 As String
                ' Deleting the CFLAG 2 contact for this candidate before inserting a fresh one
                ' keeps a single such row per candidate; the new row gets a new CID on each save.
                S1 = "Delete From CONTACTMASTER Where REFID = " & TCandCode & " And CFLAG = 2 "
                MyCon.ExecuteNonQuery(S1)
                Dim S2 As String
                Dim FullName1 As String
                FullName1 = Trim(txtFName.Text) & " " & Trim(txtLName.Text)
                If Val(txtExperience.Text) = 0 Then
                    S2 = "Fresher"
                Else
                    S2 = "Experienced"
                End If
                'insert a updated record in CONTACTMASTER
                S1 = "INSERT INTO CONTACTMASTER (CID,REFID,FNAME,LNAME,CONTACTNO,EMAIL,CFLAG,MOBILE) " & _
                         " VALUES ( " & MyCon.GetMaximumFromDatabase("CONTACTMASTER", "CID") & "," & TCandCode & ",  '" & ReplaceStr(FullName1) & "', '" & S2 & "','" & ReplaceStr(Trim(txtHphone.Text)) & "',  '" & ReplaceStr(txtEmail.Text) & "',2,'" & ReplaceStr(txtMobile.Text) & "')"
                MyCon.ExecuteNonQuery(S1)

                ChangeInContacts = True 'to reload the combobox containing contacts  in transaction contacts
            End If

            ' Runs the candidate INSERT or UPDATE built in s; the contact statements for this save
            ' have already been executed by this point.
            MyCon.ExecuteNonQuery(s)

            ' The stored resume text is replaced only when the path differs from EditResumePath
            ' and the file at that path exists; a path cleared by a failed FillRtf skips this
            ' block.
            If EditResumePath <> txtResumePath.Text Then
                If txtResumePath.Text.Trim() <> "" Then
                    Dim FI As New FileInfo(txtResumePath.Text.Trim())
                    If FI.Exists = True Then

                        ' Delete-then-insert keeps at most one CANDIDATE_RESUME row per CntCode.
                        ' The resume is stored uppercased with today's date and a TRNNO from
                        ' MyCon.GetMaximumFromDatabase.
                        s = " DELETE FROM CANDIDATE_RESUME WHERE(CntCode = " & TCandCode & ")"
                        MyCon.ExecuteNonQuery(s)


                        s = " INSERT INTO CANDIDATE_RESUME (CntCode, ResText, UpedDT, TRNNO) VALUES   (" & TCandCode & ",'" & Replace(RTFResume.Text.ToUpper(), "'", "''") & "',  '" & Format(Now.Date, "yyyy/MM/dd") & "'," & MyCon.GetMaximumFromDatabase("CANDIDATE_RESUME", "TRNNO") & ")"
                        MyCon.ExecuteNonQuery(s)
                    End If

                End If


            End If
            SaveGeneralInfo = True
            ' After a successful save the table holds only the CODE key, set to the candidate code
            ' just saved.
            EduExpHashTable.Clear()
            EduExpHashTable.Add("CODE", TCandCode)
        Catch ex As Exception
            ' A new candidate that failed to save is still new, so the next save inserts it.
            If Mode = "Add" Then TCandCode = 0
            ' The exception text is shown as an error and the function returns the False set at
            ' the start.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Function


End Class
