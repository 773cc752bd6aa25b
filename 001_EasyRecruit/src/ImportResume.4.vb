' Steps through a batch of imported résumés one at a time and saves the fields extracted from the
' current one as a candidate. Each résumé's RTF file is numbered by its 1-based position CurPos
' under RTFResumePath. Its grid values live in column CurPos - 1 of Myarr, with one extra slot
' after the rows for a saved flag. WriteExtractedval and ReadExtractedval copy between the grid
' and that column, so values must be written before CurPos changes and read after it.
' cmdSave_Click validates the grid, resolves the candidate code through CandidateExist and runs
' SaveGeneralInfo inside a transaction. That method writes CANDIDATE, MISCMST, CONTACTMASTER and
' CANDIDATE_RESUME rows and copies the RTF file.
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Rows
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraTab
Imports System.io
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Text.RegularExpressions
Imports FirebirdSql.Data.FirebirdClient
Partial Public Class ImportResume
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Moves to the next résumé; any exception raised here is discarded without a message, while
    ''' FillResume reports its own errors.
    ''' </summary>
    Private Sub miNext_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miNext.ItemClick
        Try
            ' Stops at the last résumé: CurPos runs from 1 to ResumeImported, so with 10 imported
            ' the button does nothing once number 10 is shown.
            If CurPos = ResumeImported Then Exit Sub
            ' The grid still holds the values of the résumé being left, so they are stored in its
            ' Myarr column before CurPos moves on; swapping these two lines would file them under
            ' the next résumé.
            WriteExtractedval()
            CurPos = CurPos + 1
            FillResume()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the résumé at CurPos: caption first, then grid values from Myarr, then the RTF text.
    ''' The grid is filled before the file is loaded, so a missing or unreadable file still leaves
    ''' the stored values visible and only reports the error.
    ''' </summary>
    Private Sub FillResume()
        Try
            Dim Filename As String
            ' CStr(CurPos) gives the bare number and no separator is added, so position 3 reads
            ' RTFResumePath followed directly by 3.rtf.
            Filename = RTFResumePath + CStr(CurPos) + ".rtf"

            ' For example, CurPos 3 with 10 imported shows 3 of 10 resume.
            statPage.Caption = CStr(CurPos) + " of " + CStr(ResumeImported) & " resume"
            ReadExtractedval()
            txtres.LoadFile(Filename)
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the grid into column CurPos - 1 of Myarr, one array row per grid row in grid order,
    ''' the same order ReadExtractedval reads back. With n grid rows, the flag sits at Myarr(n,
    ''' CurPos - 1).
    ''' </summary>
    Private Sub WriteExtractedval(Optional ByVal SaveFlg As String = "N")
        Dim i As Short = 0
        For Each CurRow As EditorRow In VGrid.Rows
            Myarr(i, CurPos - 1) = CurRow.Properties.Value
            i = i + 1
        Next
        ' Once a résumé has been saved its flag is Y and stays Y; a plain navigation passes the
        ' default N and does not clear it, while the save path passes Y.
        If Myarr(i, CurPos - 1) = "Y" Then
        Else
            Myarr(i, CurPos - 1) = SaveFlg
        End If
    End Sub

    ''' <summary>
    ''' Mirror of WriteExtractedval: loads column CurPos - 1 back into the grid rows in the same
    ''' order, then reads the saved flag from the slot after the last row.
    ''' </summary>
    Private Sub ReadExtractedval()
        Dim i As Short = 0
        For Each CurRow As EditorRow In VGrid.Rows
            CurRow.Properties.Value = Myarr(i, CurPos - 1)
            i = i + 1
        Next
        If Myarr(i, CurPos - 1) = "Y" Then
            lblSave.Text = ""
        Else
            lblSave.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Validates the grid, then saves the current résumé. Each failed check shows its message,
    ''' moves the grid focus to the offending row and leaves without touching the database; the
    ''' checks run in a fixed order, so only the first problem is reported.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' True only when this call opened the transaction, so commit and rollback are left to an
        ' outer caller when one was already open.
        Dim trnflg As Boolean = False
        Try
            ' A name row still holding its placeholder text, compared case-insensitively after
            ' trimming, counts as empty.
            If (Trim(FirstName.Properties.Value) = "") Or (Trim(FirstName.Properties.Value).ToUpper = "[ FIRST NAME ]") Then
                MyCon.InformationMessage(Message("A2"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = FirstName
                Exit Sub
            End If
            If (Trim(LastName.Properties.Value) = "") Or (Trim(LastName.Properties.Value).ToUpper = "[ LAST NAME ]") Then
                MyCon.InformationMessage(Message("A6"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = LastName
                Exit Sub
            End If
            If Trim(Add1.Properties.Value) = "" Then
                MyCon.InformationMessage(Message("A19"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = Add1
                Exit Sub
            End If
            If (Trim(City.Properties.Value) = "") Then
                MyCon.InformationMessage(Message("A98"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = City
                Exit Sub
            End If

            If (Trim(State.Properties.Value) = "") Then
                MyCon.InformationMessage(Message("A20"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = State
                Exit Sub
            End If

            If (Trim(Country.Properties.Value) = "") Then
                MyCon.InformationMessage(Message("A21"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = Country
                Exit Sub
            End If

            If (Trim(DOB.Properties.Value) = "") Then
                MyCon.InformationMessage(Message("A17"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = DOB
                Exit Sub
            End If
            If (Trim(Email.Properties.Value) = "") Then
                MyCon.InformationMessage(Message("A8"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = Email
                Exit Sub
            Else
                If Not Regex.Match(Trim(Email.Properties.Value), "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$").Success Then
                    MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    VGrid.FocusedRow = Email
                    Exit Sub
                End If

            End If
            ' Experience is entered as years.months; an empty entry is saved as 0, which later
            ' makes the contact status Fresher.
            If (Trim(TotExp.Properties.Value) = "") Then TotExp.Properties.Value = "0"
            Dim temp() As String
            ' Without a dot the whole value is years and may be at most 99. With a dot, the part
            ' after it is months, 0 to 11, and the part before it years, up to 99; for example
            ' 12.11 passes, while 12.12 and 100.5 fail.
            If InStr(Trim(TotExp.Properties.Value), ".", CompareMethod.Text) = 0 Then
                If Val(Trim(TotExp.Properties.Value)) > 99 Then
                    MyCon.InformationMessage("Please enter valid experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    VGrid.FocusedRow = TotExp
                    Exit Sub
                End If
            Else
                If Trim(TotExp.Properties.Value) <> "" Then
                    temp = Split(TotExp.Properties.Value, ".")
                    If Val(temp(1)) > 11 Then
                        MyCon.InformationMessage("Please enter valid experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        VGrid.FocusedRow = TotExp
                        Exit Sub
                    End If
                    If Val(temp(0)) > 99 Then
                        MyCon.InformationMessage("Please enter valid experience", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        VGrid.FocusedRow = TotExp
                        Exit Sub
                    End If
                End If
            End If
            ' A single-digit month is padded so that months always fill the hundredths: 5.3
            ' becomes Val("5.03") = 5.03, the same as a typed 5.03. Two-digit months such as 5.10
            ' are left as typed, and the value becomes a number here.
            If InStr(Trim(TotExp.Properties.Value), ".", CompareMethod.Text) <> 0 Then
                temp = Split(TotExp.Properties.Value, ".")
                If temp(1).Length = 1 Then
                    TotExp.Properties.Value = Val(temp(0) + ".0" + temp(1))
                End If

            End If
            If (Trim(Poslvl.Properties.Value) = "") Then
                MyCon.InformationMessage(Message("A112"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                VGrid.FocusedRow = Poslvl
                Exit Sub
            End If
            ' Length limits are checked only after all required fields have passed.
            If Not checklength() Then Exit Sub
            Dim ID As Double
            ' Runs before any transaction is opened, so the A117 question to the user is asked
            ' while no transaction is held.
            ID = CandidateExist()
            If ID = -9999 Then Exit Sub
            ' MyCon.blnTran tells whether a transaction is already open; if so, this save joins it
            ' and neither commits nor rolls back itself.
            If MyCon.blnTran = False Then
                MyCon.BeginTran()
                trnflg = True
            End If
            If SaveGeneralInfo(ID) Then
                ChangeInResume = True
                ' Marks this résumé's Myarr column as saved and refreshes it with the final grid
                ' values, including the padded experience.
                WriteExtractedval("Y")
                lblSave.Text = ""
                If trnflg = True Then MyCon.CommitTran()
            End If
            ' Setting DialogResult closes the form when it is shown modally; this is reached after
            ' SaveGeneralInfo returns without throwing.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Only a transaction this call opened is undone; an outer one is left to its owner.
            If trnflg = True Then MyCon.RollbackTran()
            ' The rollback has already run, so the repeated save starts fresh. Validation,
            ' CandidateExist and a new transaction all run again. The save is repeated only
            ' once; a second duplicate error is reported.
            If InStr(ex.Message, "#23000Duplicate entry", CompareMethod.Text) > 0 AndAlso sender IsNot Nothing Then
                cmdSave_Click(Nothing, Nothing)
            Else
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End If
        End Try
    End Sub

    ' Returns the code to save under: an existing candidate with the same name, email and birth
    ' date if the user agrees to update it (A117), otherwise the next free code. -9999 = stop.
    Private Function CandidateExist() As Double
        ' The match ignores case and surrounding spaces on first name, last name and first email,
        ' and compares the birth date by day only. CDate throws on a date it cannot read, and that
        ' exception reaches the handler in cmdSave_Click.
        Dim SqlStr As String
        Dim dummy As Object
        SqlStr = "Select CntCode From CANDIDATE Where UPPER(FNAME) = @FNAME And  UPPER(LNAME) = @LNAME And UPPER(EMAIL1) = @EMAIL And  DOB = @DOB "
        dummy = MyCon.ExecuteScalar(SqlStr, New FbParameter("@FNAME", Trim(FirstName.Properties.Value).ToUpper), New FbParameter("@LNAME", Trim(LastName.Properties.Value).ToUpper), _
                                    New FbParameter("@EMAIL", Trim(Email.Properties.Value).ToUpper), New FbParameter("@DOB", CDate(DOB.Properties.Value).Date))
        ' A found code of 0 counts as no match.
        If Not IsNothing(dummy) AndAlso Val(dummy) <> 0 Then
            If MyCon.InformationMessage(Message("A117"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Return CDbl(dummy)
            Else
                Return -9999
            End If
        End If
        ' If another save takes the same code first, the insert fails with a duplicate entry, and
        ' cmdSave_Click repeats the whole save, which calls this function again.
        Return CDbl(MyCon.GetMaximumFromDatabase("CANDIDATE", "CntCode"))
    End Function

    ' Inserts candidate ID, or updates it when the row already exists (accepted A117). Errors are
    ' not caught here, so cmdSave_Click rolls the transaction back and shows them.
    Private Function SaveGeneralInfo(ByVal ID As Double) As Boolean
        ' s holds the candidate statement and later the résumé-text insert; S1 holds the contact
        ' insert.
        Dim s, S1, Status, CrossRef, ResFile, SrcFile As String
        Dim I As Integer
        Dim Exist As Boolean
        ' The lookup rows hold names only; the matching MISCMST code is looked up and a name not
        ' in the master yet is added to it, as frmPopUp does for a new entry.
        Dim LkRows() As EditorRow = {City, State, Country, Poslvl}
        ' Categories line up by index with LkRows, and LkCodes keeps that order: 0 City, 1 State,
        ' 2 Country, 3 Poslvl, as the @CITY, @STATE, @COUNTRY and @POSLVL parameters below expect.
        Dim LkCats() As String = {"STCT", "STAT", "COUN", "POSL"}
        Dim LkCodes(3) As Double
        Dim LkCode As Object
        For I = 0 To 3
            ' The name is matched case-insensitively; when several rows share a name, Order By
            ' Flag Desc puts the row with the highest flag first.
            LkCode = MyCon.ExecuteScalar("Select Code From MISCMST Where CatCode = @CATCODE And UPPER(Name) = @NAME Order By Flag Desc", New FbParameter("@CATCODE", LkCats(I)), New FbParameter("@NAME", Trim(LkRows(I).Properties.Value).ToUpper))
            If IsNothing(LkCode) OrElse IsDBNull(LkCode) Then
                LkCode = MyCon.GetMaximumFromDatabase("MISCMST", "Code")
                ' New codes are never below 10: a maximum of 4 gives 10, while a maximum of 57
                ' stays 57.
                If Val(LkCode) <= 9 Then LkCode = 10
                ' The name is stored trimmed but in its typed case with Flag 1; the lookup above
                ' compares upper case, so a later save in any letter case finds it.
                MyCon.ExecuteNonQuery("INSERT INTO MISCMST(CATCODE,NAME,CODE,FLAG) VALUES(@CATCODE,@NAME,@CODE,1)", New FbParameter("@CATCODE", LkCats(I)), New FbParameter("@NAME", Trim(LkRows(I).Properties.Value)), New FbParameter("@CODE", Val(LkCode)))
            End If
            LkCodes(I) = Val(LkCode)
        Next
        ' Job type index in the CrossRef form of the other forms, e.g. Permanent = "2,".
        CrossRef = ""
        For I = 0 To rpjobtype.Items.Count - 1
            ' If the value appears more than once, the last matching index wins; no match leaves
            ' CrossRef empty.
            If rpjobtype.Items(I) = Jobtype.Properties.Value Then CrossRef = I & ","
        Next

        ' Creates the folder if needed and does nothing when it already exists.
        IO.Directory.CreateDirectory(ApplicationPath & "\Data\Resumes")
        ' The stored copy is named after the candidate code, so code 25 gives Data\Resumes\25.rtf,
        ' and an update overwrites the earlier copy.
        ResFile = ApplicationPath & "\Data\Resumes\" & ID & ".rtf"
        SrcFile = RTFResumePath & CurPos & ".rtf"
        ' ResumePath is saved even when the source file is missing and nothing was copied.
        If IO.File.Exists(SrcFile) Then IO.File.Copy(SrcFile, ResFile, True)

        ' Chooses between insert and update from the database itself, not from the way
        ' CandidateExist picked the code.
        Exist = Val(MyCon.ExecuteScalar("Select Count(*) From CANDIDATE Where CntCode = @ID", New FbParameter("@ID", ID))) > 0
        ' One parameter set serves both statements, which refer to the same parameter names.
        Dim Prms() As FbParameter = {New FbParameter("@ID", ID), New FbParameter("@PREFIX", Trim(Prefix.Properties.Value)), New FbParameter("@FNAME", Trim(FirstName.Properties.Value)), _
            New FbParameter("@LNAME", Trim(LastName.Properties.Value)), New FbParameter("@DOB", CDate(DOB.Properties.Value).Date), New FbParameter("@GENDER", Trim(Gender.Properties.Value)), _
            New FbParameter("@MARITAL", Trim(maritalStatus.Properties.Value)), New FbParameter("@ADD1", Trim(Add1.Properties.Value)), New FbParameter("@ADD2", Trim(Add2.Properties.Value)), _
            New FbParameter("@ADD3", Trim(Add3.Properties.Value)), New FbParameter("@CITY", LkCodes(0)), New FbParameter("@STATE", LkCodes(1)), New FbParameter("@PIN", Trim(Zip.Properties.Value)), _
            New FbParameter("@COUNTRY", LkCodes(2)), New FbParameter("@HPHONE", Trim(Hphone.Properties.Value)), New FbParameter("@OPHONE", Trim(OPhone.Properties.Value)), _
            New FbParameter("@MOBILE", Trim(Mobile.Properties.Value)), New FbParameter("@EMAIL", Trim(Email.Properties.Value)), New FbParameter("@CROSSREF", CrossRef), _
            New FbParameter("@RESUMEPATH", ResFile), New FbParameter("@TOTEXP", Trim(TotExp.Properties.Value)), New FbParameter("@SKILLS", Trim(Skills.Properties.Value)), New FbParameter("@POSLVL", LkCodes(3))}
        ' New rows get today's date, status Available, both salary columns 0 and DFLAG 1; mname
        ' receives the skills text.
        If Not Exist Then
            s = "INSERT INTO CANDIDATE (CntCode,Prefix,FName,LNAME,DOB,Gender,MaritalStatus,CAdd1,CAdd2,CAdd3,CCity,CState, " & _
            " CPincode,CCountry,HPhone1,OPhone1,Mobile1,email1,CrossRef,RecDate,Status,ResumePath,TotExpYr,PrtCTC,EXPCTC,DFLAG,mname,cposlvl) " & _
            " VALUES (@ID,@PREFIX,@FNAME,@LNAME,@DOB,@GENDER,@MARITAL,@ADD1,@ADD2,@ADD3,@CITY,@STATE,@PIN,@COUNTRY,@HPHONE,@OPHONE,@MOBILE, " & _
            " @EMAIL,@CROSSREF,CURRENT_DATE,'Available',@RESUMEPATH,@TOTEXP,0,0,1,@SKILLS,@POSLVL)"
        Else
            ' Registration date, status and salaries are not on this form and stay as they are.
            s = "UPDATE CANDIDATE SET Prefix = @PREFIX, FName = @FNAME, LNAME = @LNAME, DOB = @DOB, Gender = @GENDER, MaritalStatus = @MARITAL, CAdd1 = @ADD1, CAdd2 = @ADD2, CAdd3 = @ADD3, " & _
            " CCity = @CITY, CState = @STATE, CPincode = @PIN, CCountry = @COUNTRY, HPhone1 = @HPHONE, OPhone1 = @OPHONE, Mobile1 = @MOBILE, email1 = @EMAIL, CrossRef = @CROSSREF, " & _
            " ResumePath = @RESUMEPATH, TotExpYr = @TOTEXP, DFLAG = 1, mname = @SKILLS, cposlvl = @POSLVL WHERE (CntCode = @ID)"
            ' Removes the candidate's old contact entries with CFLAG 2, so the insert below leaves
            ' exactly one.
            MyCon.ExecuteNonQuery("Delete From CONTACTMASTER Where REFID = @ID And CFLAG = 2 ", New FbParameter("@ID", ID))
        End If
        MyCon.ExecuteNonQuery(s, Prms)

        ' The candidate's contact entry, replaced on update as frmCandidate does.
        If Val(TotExp.Properties.Value) = 0 Then
            Status = "Fresher"
        Else
            Status = "Experienced"
        End If
        ' The contact row carries the full name in FNAME and the status in LNAME; for example
        ' experience 0, or an empty entry saved as 0, gives Fresher, and 2.06 gives Experienced.
        S1 = "INSERT INTO CONTACTMASTER (CID,REFID,FNAME,LNAME,CONTACTNO,EMAIL,CFLAG,MOBILE) VALUES (@CID,@ID,@NAME,@STATUS,@HPHONE,@EMAIL,2,@MOBILE)"
        MyCon.ExecuteNonQuery(S1, New FbParameter("@CID", MyCon.GetMaximumFromDatabase("CONTACTMASTER", "CID")), New FbParameter("@ID", ID), _
                              New FbParameter("@NAME", Trim(Trim(FirstName.Properties.Value) & " " & Trim(LastName.Properties.Value))), New FbParameter("@STATUS", Status), _
                              New FbParameter("@HPHONE", Trim(Hphone.Properties.Value)), New FbParameter("@EMAIL", Trim(Email.Properties.Value)), New FbParameter("@MOBILE", Trim(Mobile.Properties.Value)))
        ChangeInContacts = True

        ' Searchable résumé text, upper-cased like the other forms store it.
        MyCon.ExecuteNonQuery(" DELETE FROM CANDIDATE_RESUME WHERE(CntCode = @ID)", New FbParameter("@ID", ID))
        ' The old résumé text was deleted just above, so each candidate keeps a single
        ' CANDIDATE_RESUME row; TRNNO comes from GetMaximumFromDatabase on that table.
        s = " INSERT INTO CANDIDATE_RESUME (CntCode, ResText, UpedDT, TRNNO) VALUES (@ID, @RESTEXT, CURRENT_DATE, @TRNNO)"
        MyCon.ExecuteNonQuery(s, New FbParameter("@ID", ID), New FbParameter("@RESTEXT", txtres.Text.ToUpper()), New FbParameter("@TRNNO", MyCon.GetMaximumFromDatabase("CANDIDATE_RESUME", "TRNNO")))

        ' Afterwards the table holds only one entry, CODE, set to the saved candidate's code.
        EduExpHashTable.Clear()
        EduExpHashTable.Add("CODE", ID)
        ' Failures above throw instead of returning False, so the caller's rollback handles them.
        Return True
    End Function

    ''' <summary>
    ''' Checks trimmed field lengths against fixed limits in a fixed order, stops at the first field
    ''' over its limit, shows A211 and focuses that row. Each limit is the largest length allowed: a
    ''' 70-character first name passes, while 71 characters fail. City, State and Country are
    ''' checked as names, although SaveGeneralInfo stores their MISCMST codes.
    ''' </summary>
    Private Function checklength() As Boolean
        If Trim(FirstName.Properties.Value).Length > 70 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = FirstName
            Return False
        End If

        If Trim(LastName.Properties.Value).Length > 38 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = LastName
            Return False
        End If
        If Trim(Add1.Properties.Value).Length > 147 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Add1
            Return False
        End If
        If Trim(Add2.Properties.Value).Length > 48 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Add2
            Return False
        End If
        If Trim(Add3.Properties.Value).Length > 48 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Add3
            Return False
        End If
        If Trim(City.Properties.Value).Length > 73 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = City
            Return False
        End If
        If Trim(State.Properties.Value).Length > 73 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = State
            Return False
        End If
        If Trim(Country.Properties.Value).Length > 73 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Country
            Return False
        End If
        If Trim(Zip.Properties.Value).Length > 14 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Zip
            Return False
        End If
        If Trim(Gender.Properties.Value).Length > 13 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Gender
            Return False
        End If
        If Trim(maritalStatus.Properties.Value).Length > 18 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = maritalStatus
            Return False
        End If
        If Trim(Email.Properties.Value).Length > 58 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Email
            Return False
        End If
        If Trim(Hphone.Properties.Value).Length > 28 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Hphone
            Return False
        End If
        If Trim(OPhone.Properties.Value).Length > 28 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = OPhone
            Return False
        End If

        If Trim(Email.Properties.Value).Length > 58 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Email
            Return False
        End If
        If Trim(Mobile.Properties.Value).Length > 19 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Mobile
            Return False
        End If
        ' By this point TotExp may hold the padded number set in cmdSave_Click, so its text form
        ' is what gets measured.
        If Trim(TotExp.Properties.Value).Length > 28 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = TotExp
            Return False
        End If

        If Trim(Skills.Properties.Value).Length > 485 Then
            MyCon.InformationMessage(Message("A211"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            VGrid.FocusedRow = Skills
            Return False
        End If
        Return True
    End Function
End Class
