#Region " Option Statements "

Option Explicit On

#End Region

Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class frmExtractResume
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Checks the general-info tab of a candidate form, stores the candidate's resume file, and
    ''' writes the candidate to the database as a new row or an update. SaveGeneralInfo checks the
    ''' fields in a fixed order and stops at the first one that fails. Each failure shows a message,
    ''' switches to the first tab, focuses the field and exits with False. When TCandCode is zero it
    ''' picks a new code and inserts CANDIDATE and CONTACTMASTER rows; otherwise it updates the
    ''' CANDIDATE row with that code. When the resume path differs from EditResumePath, the resume
    ''' text in CANDIDATE_RESUME is replaced.
    ''' </summary>
    Private Const EMPTYSTR As String = ""

#Region "SAVE GENERAL INFO"

    ''' <summary>
    ''' Returns True only when every check passes and the statements run. A failed check returns the
    ''' False set at the start, and so does a caught exception, because the function then ends
    ''' without another assignment.
    ''' </summary>
    Private Function SaveGeneralInfo() As Boolean
        Try

            '-----------------------------------------------------------
            '''' Text Length
            '-----------------------------------------------------------
            SetTextValuesInLength(XtraTabPage1)

            '-----------------------------------------------------------
            '''' Variable Declaration
            '-----------------------------------------------------------
            Dim I As Integer
            ' CrossRef is never assigned before the loop, and VB treats Nothing as an empty string
            ' when concatenating, so the first checked index starts the list.
            Dim CrossRef As String
            Dim Ischecked As Boolean
            Dim SQL As String
            Dim DirInfo As System.IO.DirectoryInfo
            Dim Name, Status As String
            Dim ContactSQL As String
            ' Holds the experience text split at the dot: element 0 is years and element 1 is
            ' months.
            Dim Expcheck() As String

            '-----------------------------------------------------------
            '''' Initialization
            '-----------------------------------------------------------
            SaveGeneralInfo = False

            '-----------------------------------------------------------
            '''' VALIDATION START
            '-----------------------------------------------------------
            If Trim(txtFName.Text) = EMPTYSTR Or Trim(txtFName.Text).ToUpper = "[ FIRST NAME ]" Then
                ' The placeholder check compares trimmed, upper-cased text, so "[ first name ]"
                ' typed in any case counts as empty, just as blank input does.
                MyCon.InformationMessage(Message("A2"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtFName.Focus()
                Exit Function
            End If

            If Trim(txtLName.Text) = EMPTYSTR Or Trim(txtLName.Text).ToUpper = "[ LAST NAME ]" Then
                MyCon.InformationMessage(Message("A6"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtLName.Focus()
                Exit Function
            End If

            If Trim(txtEmail.Text) = EMPTYSTR Then
                MyCon.InformationMessage(Message("A8"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtEmail.Focus()
                Exit Function
            ElseIf Not Regex.Match(Trim(txtEmail.Text), "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$").Success Then
                MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtEmail.Focus()
                Exit Function
            End If

            ' The address, city, state and country checks look only at the visible text. The ids
            ' later stored for city, state and country come from the Tag values.
            If Trim(txtAdd1.Text) = EMPTYSTR Then
                MyCon.InformationMessage(Message("A19"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtAdd1.Focus()
                Exit Function
            End If

            If Trim(txtCity1.Text) = EMPTYSTR Then
                MyCon.InformationMessage(Message("A98"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtCity1.Focus()
                Exit Function
            End If

            If Trim(txtState.Text) = EMPTYSTR Then
                MyCon.InformationMessage(Message("A20"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtState.Focus()
                Exit Function
            End If

            If Trim(txtCountry1.Text) = EMPTYSTR Then
                MyCon.InformationMessage(Message("A21"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtCountry1.Focus()
                Exit Function
            End If

            Ischecked = False
            ' Records the positions of checked items, not their text. Ischecked becomes True if
            ' any item is checked.
            For I = 0 To lstWorkType.Items.Count - 1
                If lstWorkType.Items(I).CheckState = CheckState.Checked Then
                    ' With items 0 and 2 checked, CrossRef becomes "0,2," including the trailing
                    ' comma, and that string is stored as is.
                    CrossRef = CrossRef & I & ","
                    Ischecked = True
                End If
            Next

            If Not Ischecked Then
                MyCon.InformationMessage(Message("A101"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                lstWorkType.Focus()
                Exit Function
            End If

            If Trim(txtPosLvl.Text) = EMPTYSTR Then
                MyCon.InformationMessage(Message("A112"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtPosLvl.Focus()
                Exit Function
            End If

            '''' Experience -----------------------------------

            If Trim(txtExperience.Text) = EMPTYSTR Then
                MyCon.InformationMessage(Message("A26"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtExperience.Focus()
                Exit Function
            End If


            ' Repeats the empty test and also rejects a lone ".". Without it, that input would
            ' reach the split below with only empty parts.
            If Trim(txtExperience.Text) = EMPTYSTR Or Trim(txtExperience.Text) = "." Then
                MyCon.InformationMessage("Please enter experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Me.XtraTabControl1.SelectedTabPageIndex = 0
                txtExperience.Focus()
                Exit Function
            End If

            ' Text with no dot is whole years. Val gives 0 for non-numeric text, so only values
            ' above 99 are rejected here. "120" fails and "abc" passes as 0.
            If InStr(Trim(Me.txtExperience.Text), ".", CompareMethod.Text) = 0 Then
                If Val(Trim(Me.txtExperience.Text)) > 99 Then
                    MyCon.InformationMessage("Inappropriate experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Me.XtraTabControl1.SelectedTabPageIndex = 0
                    txtExperience.Focus()
                    Exit Function
                End If
            Else
                If Trim(txtExperience.Text) <> EMPTYSTR Then '' when try split if user press space then error to solve that condition it added  

                    ' Splits the untrimmed text. "5.13" gives Expcheck(1) = "13", which is above
                    ' 11 and rejected; "5.11" passes. Only the first two parts are tested.
                    Expcheck = Split(Me.txtExperience.Text, ".")

                    If Val(Expcheck(1)) > 11 Then
                        MyCon.InformationMessage("Inappropriate experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Me.XtraTabControl1.SelectedTabPageIndex = 0
                        txtExperience.Focus()
                        Exit Function
                    End If

                    ' The years part has the same 99 limit as the no-dot case.
                    If Val(Expcheck(0)) > 99 Then
                        MyCon.InformationMessage("Inappropriate experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Me.XtraTabControl1.SelectedTabPageIndex = 0
                        txtExperience.Focus()
                        Exit Function
                    End If

                End If
            End If

            '-----------------------------------------------------------
            'Directory Checking
            '-----------------------------------------------------------
            DirInfo = New System.IO.DirectoryInfo(MainModule.ResumePath)
            ' Creates the resumes directory if it is missing, so later file copies have a
            ' destination.
            If DirInfo.Exists = False Then
                DirInfo.Create()
            End If
            '-----------------------------------------------------------
            'checking for add mode
            '-----------------------------------------------------------
            If TCandCode = 0 Then

                ' Zero in TCandCode means add mode. The new candidate code comes from
                ' GetMaximumFromDatabase on CANDIDATE.CntCode and is kept in TCandCode for the
                ' statements below.
                TCandCode = CDbl(MyCon.GetMaximumFromDatabase("CANDIDATE", "CntCode"))
                '-----------------------------------------------------------
                'Resume File Saving
                '-----------------------------------------------------------
                If txtResumePath.Text.Trim <> EMPTYSTR Then
                    ' File.Copy without the overwrite argument throws if the target exists, so any
                    ' file already stored under this code is deleted first.
                    If File.Exists(ApplicationPath & "\Data\Resumes\" & TCandCode & ".rtf") = True Then
                        File.Delete(ApplicationPath & "\Data\Resumes\" & TCandCode & ".rtf")
                    End If

                    ' The copy source is always tempER.rtf in the ERIR folder under the temp path,
                    ' not the file named in txtResumePath. RTFResumePath changes only when a
                    ' resume path was given; otherwise it keeps whatever value it already had.
                    File.Copy(System.IO.Path.GetTempPath & "ERIR\tempER.rtf", ApplicationPath & "\Data\Resumes\" & TCandCode & ".rtf")
                    RTFResumePath = ApplicationPath & "\Data\Resumes\" & TCandCode & ".rtf"
                End If

                ' A last name still equal to the placeholder is stored as an empty string. DOB is
                ' formatted yyyy/MM/dd and RecDate yyyy-MM-dd. A DBNull state Tag becomes 0, DFLAG
                ' is always 1, txtSkills goes to mname and txtPosLvl.Tag to cposlvl.
                SQL = "INSERT INTO CANDIDATE (CntCode,Prefix,FName,LNAME,DOB,Gender,MaritalStatus,CAdd1,CAdd2,CAdd3,CCity,CState,  CPincode,CCountry,HPhone1,OPhone1,Mobile1,email1,CrossRef,RecDate,Status,ResumePath,TotExpYr,PrtCTC,EXPCTC,DFLAG,mname,cposlvl)" & _
                    "  VALUES (" & TCandCode & ",'" & Replace(Trim(cmbPrefix.Text), "'", "''") & _
                    "',  '" & ReplaceStr(txtFName.Text) & _
                    "', '" & IIf(Trim(txtLName.Text).ToUpper <> "[ LAST NAME ]", ReplaceStr(txtLName.Text), "") & "' ,  '" & _
                    Format(dtpDOB.EditValue, "yyyy/MM/dd") & "','" & _
                    ReplaceStr(cmbGender.Text) & "',  '" & _
                    ReplaceStr(cmbMaritalStatus.Text) & "','" & ReplaceStr(txtAdd1.Text) & _
                    "','" & ReplaceStr(txtAdd2.Text) & _
                    "',  '" & ReplaceStr(txtAdd3.Text) & _
                    "'," & Val(txtCity1.Tag) & "," & If(IsDBNull(Me.txtState.Tag) = True, 0, Val(Me.txtState.Tag)) & ",'" & ReplaceStr(txtPin1.Text) & _
                    "',  " & Val(txtCountry1.Tag) & ",'" & ReplaceStr(txtHphone.Text) & _
                    "','" & ReplaceStr(txtOphone.Text) & "','" & _
                    ReplaceStr(txtMobile.Text) & "',  '" & ReplaceStr(txtEmail.Text) & _
                    "','" & ReplaceStr(CrossRef) & "','" & Format(dtpRegDate.EditValue, "yyyy-MM-dd") & _
                    "', '" & ReplaceStr(cmbStatus.Text) & _
                    "',  '" & ReplaceStr(RTFResumePath) & _
                    "','" & ReplaceStr(txtExperience.Text) & "'," & Val(txtSalary.Text) & "," & _
                    Val(txtExpSal.Text) & ",1, '" & ReplaceStr(txtSkills.Text) & "'," & Val(txtPosLvl.Tag) & "  )"

                ' The contact row takes the joined first and last name. Its LNAME column gets a
                ' status derived from experience: Val("0") gives "Fresher", while Val("0.6") = 0.6
                ' gives "Experienced".
                Name = Trim(txtFName.Text) & " " & Trim(txtLName.Text)
                Status = IIf(Val(txtExperience.Text) = 0, "Fresher", "Experienced")

                ContactSQL = "INSERT INTO CONTACTMASTER (CID,REFID,FNAME,LNAME,CONTACTNO,EMAIL,CFLAG,MOBILE)  VALUES ( " & _
                             MyCon.GetMaximumFromDatabase("CONTACTMASTER", "CID") & "," & TCandCode & ",  '" & _
                             ReplaceStr(Name) & "', '" & Status & "','" & ReplaceStr(Trim(txtHphone.Text)) & "',  '" & ReplaceStr(txtEmail.Text) & "',2,'" & ReplaceStr(txtMobile.Text) & "')"
                ' The contact row is written here, before the CANDIDATE statement runs after the
                ' If block. Its CID comes from GetMaximumFromDatabase on CONTACTMASTER.CID, and
                ' REFID links it to TCandCode.
                MyCon.ExecuteNonQuery(ContactSQL)
            Else

                '-----------------------------------------------------------
                'Resume File saving
                '-----------------------------------------------------------
                If EditResumePath <> txtResumePath.Text Then
                    ' In edit mode the stored file is replaced only when the path text differs
                    ' from EditResumePath. The same delete-then-copy order applies, for the same
                    ' reason as in add mode.
                    If File.Exists(ApplicationPath & "\Data\Resumes\" & TCandCode & ".rtf") = True Then
                        File.Delete(ApplicationPath & "\Data\Resumes\" & TCandCode & ".rtf")
                    End If
                    File.Copy(System.IO.Path.GetTempPath & "ERIR\tempER.rtf", ApplicationPath & "\Data\Resumes\" & TCandCode & ".rtf")
                    RTFResumePath = ApplicationPath & "\Data\Resumes\" & TCandCode & ".rtf"
                Else
                    ' An unchanged path keeps the stored resume location, so the update below
                    ' rewrites ResumePath with its current value.
                    RTFResumePath = EditResumePath
                End If

                ' Sets every column except the key for the row whose CntCode equals TCandCode.
                ' Unlike the insert, RecDate is formatted yyyy/MM/dd here. Add mode writes no
                ' contact row in this branch.
                SQL = "UPDATE CANDIDATE SET Prefix = '" & Replace(Trim(cmbPrefix.Text), "'", "''") & _
                  "', " & "FName = '" & ReplaceStr(txtFName.Text) & _
                  "', " & " " & "LNAME = '" & IIf(Trim(txtLName.Text).ToUpper <> "[ LAST NAME ]", ReplaceStr(txtLName.Text), "") & _
                  "' ," & " " & "DOB = '" & Format(dtpDOB.EditValue, "yyyy/MM/dd") & _
                  "', " & "Gender = '" & Replace(Trim(cmbGender.Text), "'", "''") & _
                  "', " & "MaritalStatus = '" & ReplaceStr(cmbMaritalStatus.Text) & _
                  "'," & " " & "CAdd1 = '" & ReplaceStr(txtAdd1.Text) & _
                  "', " & "CAdd2 = '" & ReplaceStr(txtAdd2.Text) & _
                  "', " & "CAdd3 = '" & ReplaceStr(txtAdd3.Text) & _
                  "'," & " " & "CCity = " & Val(txtCity1.Tag) & _
                  ", " & "CState = " & If(IsDBNull(Me.txtState.Tag) = True, 0, Val(Me.txtState.Tag)) & _
                  ", " & "CPincode = '" & ReplaceStr(txtPin1.Text) & _
                  "'," & " " & "CCountry = " & Val(txtCountry1.Tag) & _
                  ", " & "HPhone1 = '" & ReplaceStr(txtHphone.Text) & _
                  "', " & "OPhone1 = '" & ReplaceStr(txtOphone.Text) & _
                  "'," & " " & "Mobile1 = '" & ReplaceStr(txtMobile.Text) & _
                  "', " & "email1 = '" & ReplaceStr(txtEmail.Text) & _
                  "', " & "CrossRef = '" & ReplaceStr(CrossRef) & _
                  "'," & " " & "RecDate = '" & Format(dtpRegDate.EditValue, "yyyy/MM/dd") & _
                  "', " & "Status = '" & ReplaceStr(cmbStatus.Text) & _
                  "', " & "ResumePath = '" & ReplaceStr(RTFResumePath) & _
                  "'," & " " & "TotExpYr= '" & ReplaceStr(txtExperience.Text) & "',PrtCTC = " & Val(txtSalary.Text) & ", EXPCTC = " & Val(txtExpSal.Text) & " ,   DFLAG = 1, mname='" & ReplaceStr(txtSkills.Text) & "',cposlvl=" & Val(txtPosLvl.Tag) & "  WHERE (CntCode = " & Val(TCandCode) & ")"
            End If

            '-----------------------------------------------------------
            '''' Insert OR Update actions in Database
            '-----------------------------------------------------------
            MyCon.ExecuteNonQuery(SQL)

            '-----------------------------------------------------------
            ' Insert into candidate_resume : Resume text 
            '-----------------------------------------------------------

            '''' To check whether the user changes the resume path or it remains the same
            If EditResumePath <> Me.txtResumePath.Text Then
                ''''' To check if the new resume path is sent to the textbox so that the resume text can be stored
                If Me.txtResumePath.Text.Trim <> EMPTYSTR Then
                    ' Runs in both add and edit mode, after the CANDIDATE statement. The file's
                    ' existence is checked at the path the user entered, but the text stored comes
                    ' from txtRes.
                    Dim DInfo As FileInfo = New IO.FileInfo(Me.txtResumePath.Text.Trim)
                    ''''' To check if the resume file is present or not

                    If DInfo.Exists Then
                        ''''' Deleting the resume text first
                        SQL = " DELETE FROM CANDIDATE_RESUME WHERE(CntCode = " & TCandCode & ")"

                        ' Deleting first leaves at most one resume-text row per candidate from
                        ' this step, even when the resume is saved several times.
                        MyCon.ExecuteNonQuery(SQL)

                        ''''' Inserting the resume text in candidate_resume table
                        SQL = " INSERT INTO CANDIDATE_RESUME (CntCode, ResText, UpedDT, TRNNO) VALUES   " & _
                        "(" & TCandCode & ",'" & Replace(Me.txtRes.Text.ToUpper, "'", "''") & "',  '" & _
                        Format(Now.Date, "yyyy-MM-dd") & "'," & MyCon.GetMaximumFromDatabase("CANDIDATE_RESUME", _
                        "TRNNO") & ")"
                        ' The resume text is upper-cased with single quotes doubled. The date is
                        ' today's date in yyyy-MM-dd form, and TRNNO comes from
                        ' GetMaximumFromDatabase on CANDIDATE_RESUME.TRNNO.
                        MyCon.ExecuteNonQuery(SQL)
                    End If
                End If
            End If

            ' The Integer 1 converts to True for the Boolean result.
            Return 1
        Catch ex As Exception
            ' A new candidate that failed to save is still new, so the next save inserts it.
            If Mode = "Add" Then TCandCode = 0
            ' Shows the exception text and leaves the function. The result stays at the False
            ' assigned at the start, so callers see the save as failed.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Stop, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Function
#End Region

End Class
