Imports FirebirdSql.Data.FirebirdClient
Imports DevExpress.Utils

Partial Public Class frmCandidate
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Variable Declaration"
#End Region


#Region "Show  General Info "

    ''' <summary>
    ''' Loads one candidate's row into the edit controls, matching CntCode to cCode; if no code is
    ''' passed, the default -99999 is used in the query. Error 13 (type mismatch, such as a DBNull
    ''' that a property can't take) resumes at the next statement. That skips just that one
    ''' assignment, and the rest of the fields still load.
    ''' </summary>
    Private Sub ShowGeneralInfo(Optional ByVal cCode As Double = -99999)
        Dim ss As String
        Dim ds As FbDataReader
        Dim cRoleName() As String
        Dim i As Integer
        On Error GoTo Err_Proc

        ' MiscMST is joined four times under different aliases so that each code column gets its
        ' own display name. LEFT OUTER joins keep the candidate row even when a code has no match,
        ' and the name then comes back null. The candidate code is concatenated into the SQL text.
        ss = "SELECT CM.Prefix,CM.FName, CM.LNAME, CM.MName, CM.CAdd1,CM.CAdd2,CM.CAdd3,CM.CCity,City.Name AS City," & _
        "CM.CState,State.Name AS State,CM.cposlvl,POSLVL.Name AS POSLVL, " & _
        " CM.CCountry,Country.Name AS Country,CM.CPincode,CM.HPhone1,CM.OPhone1,CM.Mobile1,CM.email1,CM.DOB, " & _
        " CM.Gender,CM.CrossRef,CM.Status,CM.RecDate,CM.MaritalStatus,CM.ResumePath,CM.TotExpYr,CM.PrtCTC,CM.EXPCTC" & _
        " FROM CANDIDATE CM LEFT OUTER JOIN " & _
        " MiscMST City ON CM.CCity = City.Code LEFT OUTER JOIN" & _
        " MiscMST State ON CM.CState = State.Code LEFT OUTER JOIN " & _
        " MiscMST Country ON CM.CCountry = Country.Code LEFT OUTER JOIN" & _
        " MiscMST POSLVL ON CM.cposlvl = POSLVL.Code WHERE (CM.CntCode = " & cCode & ")"

        ds = MyCon.ExecuteReader(ss)
        ' Only the first returned row is read. When nothing matches, no control is touched, so
        ' each keeps its current value.
        If ds.Read Then
            With ds
                ' The names go through ToUpper because Firebird reports unquoted identifiers in
                ' upper case, so the mixed-case literals find the reader's columns. Names already
                ' written in capitals skip it.
                cmbPrefix.Text = .Item("Prefix".ToUpper)
                txtFName.Text = .Item("FNAme".ToUpper)
                ' A blank last name shows the placeholder "[ Last Name ]" instead of an empty box.
                txtLName.Text = IIf(Trim(.Item("LNAME")) = "", "[ Last Name ]", .Item("LNAME"))
                txtAdd1.Text = .Item("CAdd1".ToUpper)
                txtAdd2.Text = .Item("CAdd2".ToUpper)
                txtAdd3.Text = .Item("CAdd3".ToUpper)
                txtCity1.Text = .Item("City".ToUpper)
                ' Each lookup field keeps the display name in Text and the stored code in Tag, so
                ' both travel with the control without a second query.
                txtCity1.Tag = .Item("CCity".ToUpper)
                txtState.Text = .Item("State".ToUpper)
                txtState.Tag = .Item("CState".ToUpper)
                txtCountry1.Text = .Item("Country".ToUpper)
                txtCountry1.Tag = .Item("CCountry".ToUpper)
                txtPoslvl.Text = .Item("poslvl".ToUpper)
                txtPoslvl.Tag = .Item("cposlvl".ToUpper)
                txtPin1.Text = .Item("CPincode".ToUpper)
                txtHphone.Text = .Item("HPhone1".ToUpper)
                txtOphone.Text = .Item("OPhone1".ToUpper)
                txtMobile.Text = .Item("Mobile1".ToUpper)
                txtEmail.Text = .Item("Email1".ToUpper)
                txtExperience.Text = .Item("TotExpYr".ToUpper)
                txtSalary.Text = .Item("PrtCTC".ToUpper)
                txtExpSal.Text = .Item("EXPCTC")
                dtpDOB.EditValue = .Item("DOB")
                cmbGender.Text = .Item("Gender".ToUpper)
                ' CrossRef holds comma-separated item indexes for lstWorkType. For example, "0,3,"
                ' splits into "0", "3" and "". The blank piece is skipped, and items 0 and 3 are
                ' checked; Val also tolerates stray spaces around each number.
                If Not IsDBNull(.Item("CrossRef".ToUpper)) Then

                    cRoleName = Split(ds.Item("CrossRef".ToUpper), ",", -1, CompareMethod.Text)
                    For i = 0 To UBound(cRoleName)
                        If Trim(cRoleName(i)) <> "" Then
                            lstWorkType.Items(CInt(Val(cRoleName(i)))).CheckState = CheckState.Checked
                        End If
                    Next
                End If
                ' The MNAME column is what fills the skills box here.
                txtSkills.Text = .Item("MNAME")
                cmbStatus.Text = .Item("Status".ToUpper)
                dtpRegDate.EditValue = .Item("RecDate".ToUpper)
                cmbMaritalStatus.Text = .Item("MaritalStatus".ToUpper)
                ' The resume path is kept in EditResumePath rather than in a visible control.
                EditResumePath = .Item("ResumePath".ToUpper)
            End With
        End If
        ' The reader is closed on the normal path. The error path closes it separately below.
        ds.Close()

        Exit Sub

Err_Proc:
        ' Resume Next only for type mismatches. Any other error shows its number and description
        ' and ends the load.
        If Err.Number = 13 Then Resume Next
        MyCon.InformationMessage(Err.Number & " " & Err.Description, MessageBoxIcon.Stop, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        ' ds is Nothing when ExecuteReader itself failed, so both checks are needed before
        ' closing.
        If Not ds Is Nothing AndAlso Not ds.IsClosed Then ds.Close()

    End Sub
#End Region

#Region "Show Educational Info"
    ''' <summary>
    ''' Fills the "Educ" table of the class-level dataset ds for cCode and binds it to grdEducation.
    ''' INNER JOINs leave out any row whose degree, subject or institute code has no MiscMST entry.
    ''' </summary>
    Private Sub ShowEducationalInfo(Optional ByVal cCode As Double = -9999999)
        Try
            Dim ss As String
            ss = "SELECT CN.DEGREE,Deg.NAME AS Degr,CN.COURSETYPE,CN.MAJORSUB,MajSub.NAME AS MajSub," & _
            "CN.INSTITUTE,  Inst.NAME AS Inst,CN.PASSMON,CN.MARKSOBT,CN.ACHIEVEMENTS,CN.TRNNO,CN.SKILL" & _
             " FROM CANDIDATE_EDU CN INNER JOIN " & _
             " MISCMST MajSub ON CN.MAJORSUB = MajSub.CODE INNER JOIN" & _
             " MISCMST Inst ON CN.INSTITUTE = Inst.CODE INNER JOIN " & _
             " MISCMST Deg ON CN.DEGREE = Deg.CODE" & _
            " WHERE (CN.cntCode = " & cCode & ")"
            ' Clearing first stops rows from an earlier candidate from piling up when the same
            ' table name is filled again.
            If ds.Tables.Contains("Educ") Then ds.Tables("Educ").Clear()
            MyCon.FillDataset(ds, ss, "Educ")
            grdEducation.DataSource = ds.Tables("Educ")
            ' PopulateColumns rebuilds the grid columns from the table schema, so the captions and
            ' hiding below must be reapplied after every refill.
            viewEducation.PopulateColumns(ds.Tables("Educ").Columns)
            ' The code columns are hidden with VisibleIndex -1 but stay in the bound table, where
            ' SaveEducationInfo reads them back by name.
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

            ' Achievements, SKILL and TRNNO are hidden from the grid yet stay bound, so their
            ' values still reach the insert in SaveEducationInfo.
            viewEducation.Columns("Achievements".ToUpper).VisibleIndex = -1

            viewEducation.Columns("SKILL".ToUpper).VisibleIndex = -1

            viewEducation.Columns("TRNNO".ToUpper).VisibleIndex = -1
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Stop, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Sub
#End Region

#Region "Show Experience Info"
    ''' <summary>
    ''' Same refill-and-bind pattern as the education grid, using the "Exp" table. The INNER JOIN
    ''' drops any experience row whose INDTYPE has no MiscMST entry.
    ''' </summary>
    Private Sub ShowExperienceInfo(Optional ByVal cCode As Double = -9999999)
        Try
            Dim ss As String
            ss = "SELECT CM.EMPNAME, CM.POSITIN, CM.LOCATION, CM.EXPSTDT, CM.EXPENDDT, CM.MAJORACHIEV, " & _
                " CM.INDTYPE, INDT.NAME AS INDU, CM.EXPAREA, CM.TRNNO" & _
                " FROM CANDIDATE_EXP CM    INNER JOIN MISCMST INDT ON (CM.INDTYPE = INDT.CODE)" & _
                " WHERE (CM.CNTCODE = " & cCode & ")"

            If ds.Tables.Contains("Exp") Then ds.Tables("Exp").Clear()
            MyCon.FillDataset(ds, ss, "Exp")
            grdExperience.DataSource = ds.Tables("Exp")
            viewExperience.PopulateColumns(ds.Tables("Exp").Columns)
            viewExperience.BestFitColumns()


            viewExperience.Columns("EMPNAME".ToUpper).Caption = "Company"
            viewExperience.Columns("POSITIN".ToUpper).Caption = "Job Title"
            viewExperience.Columns("LOCATION".ToUpper).Caption = "Location"
            viewExperience.Columns("EXPSTDT".ToUpper).Caption = "From"
            ' Only the From column gets the DateFormat display. The To column shows EXPENDDT as
            ' returned.
            viewExperience.Columns("EXPSTDT".ToUpper).DisplayFormat.FormatType = FormatType.DateTime
            viewExperience.Columns("EXPSTDT".ToUpper).DisplayFormat.FormatString = DateFormat


            viewExperience.Columns("EXPENDDT".ToUpper).Caption = "To"


            viewExperience.Columns("MAJORACHIEV".ToUpper).Caption = "Achievements"


            ' INDTYPE is hidden but stays bound, because SaveExperienceInfo reads it with Val for
            ' the insert.
            viewExperience.Columns("INDTYPE".ToUpper).VisibleIndex = -1
            viewExperience.Columns("Indu".ToUpper).Caption = "Industry Type"

            viewExperience.Columns("EXPAREA".ToUpper).Caption = "Skills Known"

            viewExperience.Columns("EXPAREA".ToUpper).VisibleIndex = -1
            viewExperience.Columns("MAJORACHIEV".ToUpper).VisibleIndex = -1


            viewExperience.Columns("TRNNO".ToUpper).VisibleIndex = -1


        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Stop, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
#End Region

#Region "Save Education Info"
    ''' <summary>
    ''' Replaces every education row of TCandCode with the grid rows: one delete, then one insert
    ''' per row, all in one transaction. It returns True only after the commit, and returns False
    ''' after a rollback and a message.
    ''' </summary>
    Private Function SaveEducationInfo() As Boolean
        Dim sqlstr() As String
        Dim TmpStr1() As String, TmpStr2() As String, TmpStr3() As String, TmpStr4() As String
        Dim i As Integer
        Dim ss As String
        Dim Frame As Integer

        Try

            Frame = 0
            SaveEducationInfo = False
            ' The grid and view are refreshed so that RowCount and GetRowCellValue read the
            ' current bound data.
            grdEducation.Refresh()
            viewEducation.RefreshData()
            With viewEducation
                ss = "DELETE FROM CANDIDATE_EDU WHERE (CNTCODE = " & TCandCode & ")"
                ' The delete and the inserts go in one transaction, so a failed insert keeps the
                ' stored rows.
                MyCon.BeginTran()

                MyCon.ExecuteNonQuery(ss)
                ' With zero rows, only the delete runs and is committed, which leaves the
                ' candidate with no education rows.
                For i = 0 To .RowCount - 1

                    ' Fresh arrays for every row, so no piece of the previous row's statement
                    ' carries over.
                    ReDim sqlstr(7)
                    ReDim TmpStr1(4)
                    ReDim TmpStr2(4)
                    ReDim TmpStr3(4)
                    ReDim TmpStr4(5)
                    TmpStr4(0) = "INSERT INTO CANDIDATE_EDU (CNTCODE,DEGREE,COURSETYPE,MAJORSUB,INSTITUTE,PASSMON,MARKSOBT,SKILL,ACHIEVEMENTS,TRNNO) " & _
                                    " VALUES (" & TCandCode & ","
                    ' Code columns go in unquoted through Val. Text columns go between quotes
                    ' through ReplaceStr.
                    TmpStr4(1) = Val(.GetRowCellValue(i, "DEGREE".ToUpper))
                    TmpStr4(2) = ",'"
                    TmpStr4(3) = ReplaceStr(.GetRowCellValue(i, "CourseType".ToUpper))

                    ' Frame stays 0, so each stage's element 0 gathers the previous stage's
                    ' pieces, in order TmpStr4, TmpStr3, TmpStr2, TmpStr1, then sqlstr(0). For
                    ' example, degree 12, type Full, subject 5 and institute 7 build "VALUES
                    ' (code,12,'Full',  5,7" before the quoted passing and marks values.
                    TmpStr3(Frame) = TmpStr4(0) & TmpStr4(1) & TmpStr4(2) & TmpStr4(3)
                    TmpStr3(1) = "',  "
                    TmpStr3(2) = Val(.GetRowCellValue(i, "MajorSub".ToUpper))
                    TmpStr3(3) = ","

                    TmpStr3(4) = Val(.GetRowCellValue(i, "Institute".ToUpper))

                    TmpStr2(Frame) = TmpStr3(0) & TmpStr3(1) & TmpStr3(2) & TmpStr3(3) & TmpStr3(4)

                    TmpStr2(1) = ",  '"
                    TmpStr2(2) = ReplaceStr(.GetRowCellValue(i, "PassMon".ToUpper))
                    TmpStr2(3) = "','"
                    TmpStr2(4) = ReplaceStr(.GetRowCellValue(i, "MarksObt".ToUpper))

                    TmpStr1(Frame) = TmpStr2(0) & TmpStr2(1) & TmpStr2(2) & TmpStr2(3) & TmpStr2(4)
                    sqlstr(0) = TmpStr1(Frame)

                    sqlstr(1) = "',  '"
                    ' SKILL comes before Achievements here, matching the column order in the
                    ' INSERT list.
                    sqlstr(2) = ReplaceStr(.GetRowCellValue(i, "SKILL".ToUpper))
                    sqlstr(3) = "','"
                    sqlstr(4) = ReplaceStr(.GetRowCellValue(i, "Achievements".ToUpper))

                    sqlstr(5) = "', "
                    ' TRNNO comes from GetMaximumFromDatabase, called once per row inside the same
                    ' transaction as the inserts.
                    sqlstr(6) = MyCon.GetMaximumFromDatabase("CANDIDATE_EDU", "TRNNO")

                    sqlstr(7) = " )"

                    ss = sqlstr(0) & sqlstr(1) & sqlstr(2) & sqlstr(3) & sqlstr(4) & sqlstr(5) & sqlstr(6) & sqlstr(7)
                    MyCon.ExecuteNonQuery(ss)
                Next
            End With
            MyCon.CommitTran()
            SaveEducationInfo = True

        Catch ex As Exception
            ' Rolling back undoes the delete too, so the stored rows are kept if any insert fails.
            MyCon.RollbackTran()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Stop, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Function


#End Region

    ''' <summary>
    ''' Replaces every experience row of TCandCode with the grid rows in one transaction, following
    ''' the same delete-then-insert and True-only-after-commit pattern as SaveEducationInfo.
    ''' </summary>
    Private Function SaveExperienceInfo() As Boolean
        Dim ss As String
        Dim i As Integer
        Dim sqlstr() As String
        Dim Frame As Integer
        Dim cQuest As String

        Try
            Frame = 0
            SaveExperienceInfo = False
            grdExperience.Refresh()
            viewExperience.RefreshData()

            With viewExperience

                ss = "DELETE FROM CANDIDATE_EXP WHERE (CNTCODE = " & TCandCode & " )"
                MyCon.BeginTran()

                MyCon.ExecuteNonQuery(ss)

                For i = 0 To .RowCount - 1

                    ' A null From date picks the insert form that omits EXPSTDT. The database then
                    ' gives that column its default instead of receiving a quoted null.
                    If IsDBNull(.GetRowCellValue(i, "EXPSTDT".ToUpper)) Then
                        ReDim sqlstr(4)
                        sqlstr(0) = "INSERT INTO CANDIDATE_EXP (CNTCODE,EMPNAME,POSITIN,LOCATION,EXPENDDT,MAJORACHIEV,TRNNO, " & _
                                " INDTYPE,EXPAREA)" & _
                                " VALUES (" & TCandCode & ",'" & ReplaceStr(.GetRowCellValue(i, "EMPNAME".ToUpper))

                        sqlstr(1) = "',  '"

                        sqlstr(2) = ReplaceStr(.GetRowCellValue(i, "POSITIN".ToUpper))
                        sqlstr(3) = "','"
                        sqlstr(4) = ReplaceStr(.GetRowCellValue(i, "LOCATION".ToUpper))
                        ' The end date passes through ReplaceStr as text, while the start date in
                        ' the other branch is formatted.
                        cQuest = sqlstr(0) & sqlstr(1) & sqlstr(2) & sqlstr(3) & sqlstr(4) & "',  '" & ReplaceStr(.GetRowCellValue(i, "EXPENDDT".ToUpper)) & _
                               "',  '" & ReplaceStr(.GetRowCellValue(i, "MAJORACHIEV".ToUpper)) & "'," & _
                               MyCon.GetMaximumFromDatabase("CANDIDATE_EXP", "TRNNO") & ",  " & Val(.GetRowCellValue(i, "INDTYPE".ToUpper)) & _
                               ",'" & ReplaceStr(.GetRowCellValue(i, "EXPAREA".ToUpper)) & "')"


                    Else
                        ReDim sqlstr(4)
                        sqlstr(0) = "INSERT INTO CANDIDATE_EXP (CNTCODE,EMPNAME,POSITIN,LOCATION,EXPSTDT,EXPENDDT,MAJORACHIEV,TRNNO, " & _
                                " INDTYPE,EXPAREA)" & _
                                " VALUES (" & TCandCode & ",'" & ReplaceStr(.GetRowCellValue(i, "EMPNAME".ToUpper))

                        sqlstr(1) = "',  '"

                        sqlstr(2) = ReplaceStr(.GetRowCellValue(i, "POSITIN".ToUpper))
                        sqlstr(3) = "','"
                        sqlstr(4) = ReplaceStr(.GetRowCellValue(i, "LOCATION".ToUpper))
                        ' Format with "yyyy-MM-dd" writes the start date as year-month-day text.
                        ' For example, a date of 5 March ends in "-03-05" inside the quotes.
                        cQuest = sqlstr(0) & sqlstr(1) & sqlstr(2) & sqlstr(3) & sqlstr(4) & "',  '" & Format(.GetRowCellValue(i, "EXPSTDT".ToUpper), "yyyy-MM-dd") & _
                               "',  '" & ReplaceStr(.GetRowCellValue(i, "EXPENDDT".ToUpper)) & _
                               "',  '" & ReplaceStr(.GetRowCellValue(i, "MAJORACHIEV".ToUpper)) & "'," & _
                               MyCon.GetMaximumFromDatabase("CANDIDATE_EXP", "TRNNO") & ",  " & Val(.GetRowCellValue(i, "INDTYPE".ToUpper)) & _
                               ",'" & ReplaceStr(.GetRowCellValue(i, "EXPAREA".ToUpper)) & "')"
                    End If

                    ' One insert per grid row, so a single failing row throws and triggers the
                    ' rollback below.
                    MyCon.ExecuteNonQuery(cQuest)

                Next

            End With
            MyCon.CommitTran()
            SaveExperienceInfo = True


        Catch ex As Exception
            ' The rollback restores the deleted experience rows before the error message is shown.
            MyCon.RollbackTran()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Stop, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Function

End Class
