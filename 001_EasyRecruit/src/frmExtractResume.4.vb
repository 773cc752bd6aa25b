#Region " Imports "

Imports EasyRecruit.MainModule
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports FirebirdSql.Data.FirebirdClient

#End Region
Partial Public Class frmExtractResume
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Private Varibales "


#End Region

    Private Sub ShowGeneralInfo(Optional ByVal cCode As Double = -99999)
        ' Reads the first matching CANDIDATE row into the form's controls; if no row matches, the
        ' controls keep whatever they already showed. Errors go to the handler at L0 instead of
        ' stopping the form.
        On Error GoTo L0
        Dim SQL As String
        Dim dr As FbDataReader, vCrossRef() As String, j, i As Integer

        ' The three lookups are LEFT OUTER JOINs, so a candidate with no matching city, state or
        ' country row still loads, with a null name for that lookup. Column names are given in
        ' upper case because Firebird reports unquoted identifiers and aliases that way.
        SQL = "SELECT CM.Prefix,CM.FName, CM.LNAME, CM.MName, CM.CAdd1,CM.CAdd2,CM.CAdd3,CM.CCity,City.Name AS City,CM.CState," & _
              "State.Name AS State,  CM.CCountry,Country.Name AS Country,CM.CPincode,CM.HPhone1,CM.OPhone1,CM.Mobile1,CM.email1," & _
              "CM.DOB,  CM.Gender,CM.CrossRef,CM.Status,CM.RecDate,CM.MaritalStatus,CM.ResumePath,CM.TotExpYr," & _
              "CM.PrtCTC,CM.EXPCTC FROM CANDIDATE CM LEFT OUTER JOIN  MiscMST City ON CM.CCity = City.Code LEFT OUTER JOIN" & _
              " MiscMST State ON CM.CState = State.Code LEFT OUTER JOIN  MiscMST Country ON CM.CCountry = Country.Code WHERE " & _
              "(CM.CntCode = " & cCode & ")"
        dr = MyCon.ExecuteReader(SQL)
        If dr.Read Then
            With dr
                cmbPrefix.Text = .Item("Prefix".ToUpper)
                txtFName.Text = .Item("FNAme".ToUpper)
                ' A blank last name is replaced by the placeholder text "[ Last Name ]" rather
                ' than left empty.
                txtLName.Text = IIf(Trim(.Item("LNAME")) = "", "[ Last Name ]", .Item("LNAME"))

                txtAdd1.Text = .Item("CAdd1".ToUpper)
                txtAdd2.Text = .Item("CAdd2".ToUpper)
                txtAdd3.Text = .Item("CAdd3".ToUpper)

                txtCity1.Text = .Item("City".ToUpper)
                ' The Text shows the MiscMST name, and the Tag keeps the matching code from the
                ' CANDIDATE row.
                txtCity1.Tag = .Item("CCity".ToUpper)

                txtState.Text = .Item("State".ToUpper)
                txtState.Tag = .Item("CState".ToUpper)


                txtCountry1.Text = .Item("Country".ToUpper)
                txtCountry1.Tag = .Item("CCountry".ToUpper)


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

                ' CrossRef holds a comma-separated list of positions in lstWorkType. For example,
                ' "0,3," checks items 0 and 3, and the empty piece after the last comma is
                ' skipped. Items not listed are left in their current state.
                If Not IsDBNull(.Item("CrossRef".ToUpper)) Then
                    vCrossRef = Split(.Item("CrossRef".ToUpper), ",", , CompareMethod.Text)
                    For i = 0 To vCrossRef.Length() - 1
                        If Trim(vCrossRef(i)) <> "" Then
                            ' Val turns the piece into a number, so surrounding spaces such as "
                            ' 3" still select item 3.
                            lstWorkType.Items(Val(vCrossRef(i))).CheckState = CheckState.Checked
                        End If
                    Next
                End If

                ' The skills box is filled from the MNAME column.
                txtSkills.Text = .Item("MNAME")
                cmbStatus.Text = .Item("Status".ToUpper)
                dtpRegDate.EditValue = .Item("RecDate".ToUpper)
                cmbMaritalStatus.Text = .Item("MaritalStatus".ToUpper)
                txtResumePath.Text = .Item("ResumePath".ToUpper)

            End With
        End If

        dr.Close()
        Exit Sub
L0:
        ' Error 13 is a type mismatch, which is raised for example when a null column is assigned
        ' to a Text property. Resume Next skips only that assignment and continues with the next
        ' field.
        If Err.Number = 13 Then
            Resume Next
        End If
        ' The reader is closed before the message is shown, so it is not left open after any other
        ' error.
        If Not dr Is Nothing AndAlso Not dr.IsClosed Then dr.Close()
        MyCon.InformationMessage(Err.Number & " " & Err.Description, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
    End Sub

    ''' <summary>
    ''' Loads the candidate's education rows into the "Educ" table of the shared dataset and binds
    ''' that table to grdEducation.
    ''' </summary>
    Private Sub ShowEducationalInfo(Optional ByVal cCode As Double = -9999999)
        Try
            Dim SQL As String
            ' These are INNER JOINs, so an education row whose degree, major subject or institute
            ' code has no MISCMST entry is not returned.
            SQL = "SELECT CN.DEGREE,Deg.NAME AS Degr,CN.COURSETYPE,CN.MAJORSUB,MajSub.NAME AS MajSub,CN.INSTITUTE,  " & _
                  "Inst.NAME AS Inst,CN.PASSMON,CN.MARKSOBT,CN.ACHIEVEMENTS,CN.TRNNO,CN.SKILL FROM CANDIDATE_EDU CN INNER JOIN  MISCMST MajSub " & _
                  "ON CN.MAJORSUB = MajSub.CODE INNER JOIN MISCMST Inst ON CN.INSTITUTE = Inst.CODE INNER JOIN  MISCMST Deg ON CN.DEGREE = Deg.CODE " & _
                  "WHERE (CN.cntCode = " & cCode & ")"
            ' The table is emptied first, so calling this again for another candidate replaces the
            ' rows instead of adding to them.
            If ds.Tables.Contains("Educ") Then ds.Tables("Educ").Clear()
            MyCon.FillDataset(ds, SQL, "Educ")

            grdEducation.DataSource = ds.Tables("Educ")

            ' PopulateColumns rebuilds the grid columns from the table, so every caption and
            ' visibility setting below must come after it.
            viewEducation.PopulateColumns(ds.Tables("Educ").Columns)

            ' Setting VisibleIndex to -1 hides a code column but keeps it in the data.
            ' SaveEducationInfo reads DEGREE, MAJORSUB and INSTITUTE from these hidden cells.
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

            viewEducation.Columns("Achievements".ToUpper).VisibleIndex = -1
            viewEducation.Columns("SKILL".ToUpper).VisibleIndex = -1
            viewEducation.Columns("TRNNO".ToUpper).VisibleIndex = -1

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)

        End Try
    End Sub

    ''' <summary>
    ''' Loads the candidate's work history into the shared "Exp" table and binds it to
    ''' grdExperience. It follows the same clear, fill, bind and configure order as
    ''' ShowEducationalInfo.
    ''' </summary>
    Private Sub ShowExperienceInfo(Optional ByVal cCode As Double = -9999999)
        Try
            Dim SQL As String
            SQL = "SELECT CM.EMPNAME, CM.POSITIN, CM.LOCATION, CM.EXPSTDT, CM.EXPENDDT, CM.MAJORACHIEV, " & _
                  " CM.INDTYPE, INDT.NAME AS INDU, CM.EXPAREA, CM.TRNNO FROM CANDIDATE_EXP CM    " & _
                  "INNER JOIN MISCMST INDT ON (CM.INDTYPE = INDT.CODE) WHERE (CM.CNTCODE = " & cCode & ")"

            If ds.Tables.Contains("Exp") Then ds.Tables("Exp").Clear()
            MyCon.FillDataset(ds, SQL, "Exp")
            grdExperience.DataSource = ds.Tables("Exp")


            viewExperience.PopulateColumns(ds.Tables("Exp").Columns)
            ' Column widths are fitted while every column is still visible, before the hiding
            ' further down.
            viewExperience.BestFitColumns()

            viewExperience.Columns("EMPNAME".ToUpper).Caption = "Company"
            viewExperience.Columns("POSITIN".ToUpper).Caption = "Job Title"
            viewExperience.Columns("LOCATION".ToUpper).Caption = "Location"
            viewExperience.Columns("EXPSTDT".ToUpper).Caption = "From"
            viewExperience.Columns("EXPSTDT".ToUpper).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            ' Only the start date gets the shared DateFormat display. EXPENDDT keeps its default
            ' display and is saved as quoted text.
            viewExperience.Columns("EXPSTDT".ToUpper).DisplayFormat.FormatString = DateFormat
            viewExperience.Columns("EXPENDDT".ToUpper).Caption = "To"
            viewExperience.Columns("MAJORACHIEV".ToUpper).Caption = "Achievements"
            viewExperience.Columns("INDTYPE".ToUpper).VisibleIndex = -1
            viewExperience.Columns("Indu".ToUpper).Caption = "Industry Type"
            viewExperience.Columns("EXPAREA".ToUpper).Caption = "Skills Known"

            viewExperience.Columns("EXPAREA".ToUpper).VisibleIndex = -1
            viewExperience.Columns("MAJORACHIEV".ToUpper).VisibleIndex = -1
            viewExperience.Columns("TRNNO".ToUpper).VisibleIndex = -1

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)

        End Try
    End Sub

    ''' <summary>
    ''' Replaces every CANDIDATE_EDU row for TCandCode with the rows now in viewEducation. Rows left
    ''' out of the grid, including any hidden by the load's joins, are not written back.
    ''' </summary>
    Private Function SaveEducationInfo() As Boolean

        Try
            Dim i As Integer
            Dim SQL As String

            SaveEducationInfo = False
            ' The grid is refreshed first so that RowCount and the cell reads below reflect the
            ' latest edits.
            grdEducation.Refresh()
            viewEducation.RefreshData()
            With viewEducation

                SQL = "DELETE FROM CANDIDATE_EDU WHERE (CNTCODE = " & TCandCode & ")"
                ' The delete and the inserts go in one transaction, so a failed insert keeps the
                ' stored rows.
                MyCon.BeginTran()
                MyCon.ExecuteNonQuery(SQL)
                ' With zero rows the loop does nothing, so an emptied grid just deletes the
                ' candidate's stored education. Code columns go through Val and are written
                ' unquoted; text columns go through ReplaceStr inside quotes. Each insert asks
                ' MyCon.GetMaximumFromDatabase for its TRNNO value.
                For i = 0 To .RowCount - 1
                    SQL = "INSERT INTO CANDIDATE_EDU (CNTCODE,DEGREE,COURSETYPE,MAJORSUB,INSTITUTE,PASSMON,MARKSOBT,SKILL,ACHIEVEMENTS,TRNNO) " & _
                          " VALUES (" & TCandCode & "," & Val(.GetRowCellValue(i, "DEGREE".ToUpper)) & ",'" & _
                          ReplaceStr(.GetRowCellValue(i, "CourseType".ToUpper)) & "',  " & _
                          Val(.GetRowCellValue(i, "MajorSub".ToUpper)) & "," & Val(.GetRowCellValue(i, "Institute".ToUpper)) & ",  '" & _
                          ReplaceStr(.GetRowCellValue(i, "PassMon".ToUpper)) & "','" & _
                          ReplaceStr(.GetRowCellValue(i, "MarksObt".ToUpper)) & "',  '" & _
                          ReplaceStr(.GetRowCellValue(i, "SKILL".ToUpper)) & "','" & _
                          ReplaceStr(.GetRowCellValue(i, "Achievements".ToUpper)) & "', " & _
                          MyCon.GetMaximumFromDatabase("CANDIDATE_EDU", "TRNNO") & " )"
                    MyCon.ExecuteNonQuery(SQL)
                Next
            End With
            ' The commit happens only after every insert has succeeded.
            MyCon.CommitTran()
        Catch ex As Exception
            ' Rolling back undoes the delete as well, so the candidate keeps the rows stored
            ' before the save.
            MyCon.RollbackTran()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Function

    ''' <summary>
    ''' Replaces the candidate's CANDIDATE_EXP rows with the grid rows inside one transaction, in
    ''' the same way as SaveEducationInfo.
    ''' </summary>
    Private Function SaveExperienceInfo() As Boolean

        Try
            Dim i As Integer
            Dim SQL As String


            SaveExperienceInfo = False
            grdExperience.Refresh()
            viewExperience.RefreshData()
            With viewExperience

                SQL = "DELETE FROM CANDIDATE_EXP WHERE (CNTCODE = " & TCandCode & " )"
                MyCon.BeginTran()
                MyCon.ExecuteNonQuery(SQL)
                For i = 0 To .RowCount - 1
                    ' When there is no start date, EXPSTDT is left out of the column list, so the
                    ' inserted row gets the column's database default instead of an empty quoted
                    ' string.
                    If IsDBNull(.GetRowCellValue(i, "EXPSTDT".ToUpper)) Then
                        SQL = "INSERT INTO CANDIDATE_EXP (CNTCODE,EMPNAME,POSITIN,LOCATION,EXPENDDT,MAJORACHIEV,TRNNO, " & _
                              " INDTYPE,EXPAREA) VALUES (" & TCandCode & ",'" & ReplaceStr(.GetRowCellValue(i, "EMPNAME".ToUpper)) & "',  '" & _
                              ReplaceStr(.GetRowCellValue(i, "POSITIN".ToUpper)) & "','" & _
                              ReplaceStr(.GetRowCellValue(i, "LOCATION".ToUpper)) & "',  '" & _
                              ReplaceStr(.GetRowCellValue(i, "EXPENDDT".ToUpper)) & "',  '" & _
                              ReplaceStr(.GetRowCellValue(i, "MAJORACHIEV".ToUpper)) & "'," & _
                              MyCon.GetMaximumFromDatabase("CANDIDATE_EXP", "TRNNO") & ",  " & _
                              Val(.GetRowCellValue(i, "INDTYPE".ToUpper)) & ",'" & _
                              ReplaceStr(.GetRowCellValue(i, "EXPAREA".ToUpper)) & "')"
                    Else
                        ' Formatting with yyyy-MM-dd writes the start date as year-month-day
                        ' digits, whatever the machine's regional date settings are.
                        SQL = "INSERT INTO CANDIDATE_EXP (CNTCODE,EMPNAME,POSITIN,LOCATION,EXPSTDT,EXPENDDT,MAJORACHIEV,TRNNO, " & _
                              " INDTYPE,EXPAREA) VALUES (" & TCandCode & ",'" & ReplaceStr(.GetRowCellValue(i, "EMPNAME".ToUpper)) & "',  '" & _
                              ReplaceStr(.GetRowCellValue(i, "POSITIN".ToUpper)) & "','" & _
                              ReplaceStr(.GetRowCellValue(i, "LOCATION".ToUpper)) & "',  '" & Format(.GetRowCellValue(i, "EXPSTDT".ToUpper), "yyyy-MM-dd") & "',  '" & _
                              ReplaceStr(.GetRowCellValue(i, "EXPENDDT".ToUpper)) & "',  '" & _
                              ReplaceStr(.GetRowCellValue(i, "MAJORACHIEV".ToUpper)) & "'," & _
                              MyCon.GetMaximumFromDatabase("CANDIDATE_EXP", "TRNNO") & ",  " & _
                              Val(.GetRowCellValue(i, "INDTYPE".ToUpper)) & ",'" & _
                              ReplaceStr(.GetRowCellValue(i, "EXPAREA".ToUpper)) & "')"
                    End If
                    MyCon.ExecuteNonQuery(SQL)
                Next
            End With
            ' The commit runs only once every row has been inserted.
            MyCon.CommitTran()
        Catch ex As Exception
            ' On any failure the delete is rolled back together with the inserts, and the error
            ' text is shown.
            MyCon.RollbackTran()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Function
End Class
