' Fills the resume-import grid from the plain text in txtres and supports the import screen's file
' handling and navigation. The scan handler first resets every grid row through DefaultValue and
' then runs eleven extraction steps in a fixed order. The name, phone, email and birth-date
' helpers walk the raw text character by character, keyed on header words. Skills, city, state and
' country are substring matches against lists filled from the first column of a Firebird query.
' FillMultipleRtf and DelTemp manage the RTF copies under RTFResumePath, and miPrev saves the
' current values before stepping CurPos back.
Imports DevExpress.XtraBars
Partial Public Class ImportResume
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Import Section"
#Region "Method"
    ''' <summary>
    ''' Each stage shares txtres and the grid rows, and a stage only writes a field when it finds
    ''' something. A field with no match keeps what DefaultValue set. Any exception ends the scan
    ''' early, and the Finally block still hides the progress item and restores the status caption.
    ''' </summary>
    Private Sub miScan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miScan.ItemClick
        ' Must run first: it blanks Skills, and the skills loop below appends to whatever value
        ' Skills already holds.
        DefaultValue()
        statReady.Caption = "Importing..."
        eprogress.EditValue = 0
        eprogress.Visibility = BarItemVisibility.Always
        ' Eleven extraction steps each add 25 to the progress value, which gives 275 in all.
        ProgressBar1.Maximum = (25 * 11)
        Dim StrArr As New ArrayList
        Try
            If StrArr.Count > 0 Then StrArr.Clear()
            StrArr = ReturnName(txtres.Text)
            ' ReturnName caps its result at three words, so these four branches cover every count
            ' it can return.
            If StrArr.Count = 0 Then '' No name found,Must be Error.
                FirstName.Properties.Value = ""
                LastName.Properties.Value = ""
            ElseIf StrArr.Count = 1 Then '' Only name found,Must be any Title or Firstname
                FirstName.Properties.Value = StrArr(0)
                LastName.Properties.Value = ""
            ElseIf StrArr.Count = 2 Then '' Two word found, FirstName and LastName
                FirstName.Properties.Value = StrArr(0)
                LastName.Properties.Value = StrArr(1)
            ElseIf StrArr.Count = 3 Then '' Three word found, FirstName,MiddleName and LastName
                FirstName.Properties.Value = StrArr(0)
                Dim n As Int16
                For n = 0 To 9
                    ' A third word that contains a digit is dropped, but the space is still joined
                    ' on. "Ravi Kumar Sharma" gives LastName "Kumar Sharma", while "Ravi Kumar
                    ' 98450" gives "Kumar ".
                    If InStr(StrArr(2), n.ToString, CompareMethod.Text) > 0 Then
                        StrArr(2) = ""
                        Exit For
                    End If
                Next
                LastName.Properties.Value = StrArr(1) & " " & StrArr(2)
            End If
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'Getting Phone Number 
            If StrArr.Count > 0 Then StrArr.Clear()
            ' "P" picks the landline keywords and "M" picks the mobile keywords. Both lists
            ' contain "+91", so the same number can fill both fields.
            StrArr = ReturnPhone(txtres.Text, "P", False)
            If StrArr.Count > 0 Then Hphone.Properties.Value = StrArr(0)
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'Getting Mobile Number
            If StrArr.Count > 0 Then StrArr.Clear()
            StrArr = ReturnPhone(txtres.Text, "M", False)
            If StrArr.Count > 0 Then Mobile.Properties.Value = StrArr(0)
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            optimizeMemory()
            'Getting Email 
            If StrArr.Count > 0 Then StrArr.Clear()
            StrArr = ReturnEmail(txtres.Text, False)
            If StrArr.Count > 0 Then Email.Properties.Value = StrArr(0)
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'Getting Gender
            If InStr(txtres.Text.ToUpper, "FEMALE", CompareMethod.Text) > 0 Then
                Gender.Properties.Value = "Female"
            ElseIf InStr(txtres.Text.ToUpper, "MALE", CompareMethod.Text) > 0 Then
                Gender.Properties.Value = "Male"
            Else
                Gender.Properties.Value = "Not Specified"
            End If
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'Getting MaritalStatus
            If InStr(txtres.Text.ToUpper, "UNMARRIED", CompareMethod.Text) > 0 Then
                maritalStatus.Properties.Value = "Single"
            ElseIf InStr(txtres.Text.ToUpper, "MARRIED", CompareMethod.Text) > 0 Then
                maritalStatus.Properties.Value = "Married"
            ElseIf InStr(txtres.Text.ToUpper, "SINGLE", CompareMethod.Text) > 0 Then
                maritalStatus.Properties.Value = "Single"
            Else
                maritalStatus.Properties.Value = "Not Specified"
            End If
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'Getting BirthDate 
            Try
                Dim strTemp As String
                ' When no birth-date keyword is present, ReturnBirthdate returns Nothing. CDate
                ' then throws, the empty Catch swallows the error, and DOB keeps the default from
                ' DefaultValue.
                strTemp = ReturnBirthdate(txtres.Text)
                strTemp = Replace(strTemp, ",", " ")
                strTemp = Replace(strTemp.ToLower, "1st", "1")
                strTemp = Replace(strTemp.ToLower, "2nd", "2")
                strTemp = Replace(strTemp.ToLower, "3rd", "3")
                ' Ordinal suffixes are stripped so CDate can parse the text. "12th March, 1985"
                ' becomes "12 march  1985".
                strTemp = Replace(strTemp.ToLower, "th", "")
                DOB.Properties.Value = CDate(strTemp)
            Catch ex As Exception
            End Try
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'Skills 
            Dim i, j, k, l As Int16
            ' Every keyword that appears anywhere in the text is appended in list order, separated
            ' by ", ". The match is a plain substring test, so a short keyword can match inside a
            ' longer word.
            For i = 0 To SkillKeywords.Count - 1
                If InStr(txtres.Text.ToLower, SkillKeywords(i).ToString.ToLower, CompareMethod.Text) > 0 Then
                    If Skills.Properties.Value <> "" Then
                        Skills.Properties.Value = Skills.Properties.Value & ", " & SkillKeywords(i)
                    Else
                        Skills.Properties.Value = SkillKeywords(i)
                    End If
                End If
            Next
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'City
            For i = 0 To rpCity.Items.Count - 1
                If InStr(txtres.Text.ToLower, rpCity.Items(i).ToString.ToLower, CompareMethod.Text) > 0 Then
                    City.Properties.Value = rpCity.Items(i)
                    Exit For
                End If
            Next
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'State
            For j = 0 To rpState.Items.Count - 1
                If InStr(txtres.Text.ToLower, rpState.Items(j).ToString.ToLower, CompareMethod.Text) > 0 Then
                    State.Properties.Value = rpState.Items(j)
                    Exit For
                End If
            Next
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
            'Country
            For k = 0 To rpCountry.Items.Count - 1
                If InStr(txtres.Text.ToLower, rpCountry.Items(k).ToString.ToLower, CompareMethod.Text) > 0 Then
                    Country.Properties.Value = rpCountry.Items(k)
                    Exit For
                End If
            Next
            eprogress.EditValue += 25
            eprogress.Refresh()
            Application.DoEvents()
        Catch ex As Exception
        Finally
            eprogress.EditValue = 0
            eprogress.Visibility = BarItemVisibility.Never
            statReady.Caption = "Ready..."
            optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Returns up to three leading words of the text as name candidates. When the text holds a
    ''' header such as "RESUME", the header words and "PERSONAL"/"DETAILS" are skipped so they are
    ''' not taken as the name.
    ''' </summary>
    Private Function ReturnName(ByVal str As String) As ArrayList
        Dim KeyArr As String, i As Integer
        Dim X() As String : Dim ReturnArr As New ArrayList, j As Integer
        Dim FilterArr() As String = New String() {"CURRICULUM VITAE", "RESUME", "BIO-DATA", "BIO DATA"}
        Try
            Dim f As Boolean = False
            For i = 0 To FilterArr.Length - 1
                ' Finding any single header phrase is enough to switch to the wider skip list
                ' below.
                If InStr(str.ToUpper, FilterArr(i), CompareMethod.Text) > 0 Then
                    f = True
                    KeyArr = FilterArr(i)
                    Exit For
                End If
            Next
            If f = False Then
                ' Line feeds, tabs and colons become spaces so "Name:John" splits into separate
                ' tokens. Chr(146) is turned into a plain apostrophe.
                str = Replace(str, vbLf, " ") : str = Replace(str, vbTab, " ")
                str = Replace(str, Chr(146), "'") : str = Replace(str, ":", " ")
                X = str.Split(" ")
                For j = 0 To X.Length - 1
                    ' Consecutive separators leave empty tokens after Split, so empty tokens are
                    ' skipped along with the label "NAME".
                    If X(j) <> "" And X(j).ToUpper <> "NAME" Then
                        ReturnArr.Add(X(j))
                        If ReturnArr.Count = 3 Then Exit For
                    End If
                Next
                Return ReturnArr
            End If
            str = Replace(str, vbLf, " ") : str = Replace(str, vbTab, " ")
            str = Replace(str, ":", " ") : str = Replace(str, Chr(146), "'")
            X = str.Split(" ")
            For j = 0 To X.Length - 1
                If X(j) <> "" And X(j).ToUpper <> "CURRICULUM" And X(j).ToUpper <> "VITAE" And X(j).ToUpper <> "RESUME" And X(j).ToUpper <> "NAME" And X(j).ToUpper <> "BIO-DATA" And X(j).ToUpper <> "BIO" And X(j).ToUpper <> "DATA" And X(j).ToUpper <> "PERSONAL" And X(j).ToUpper <> "DETAILS" And X(j).ToUpper <> "DETAIL" Then
                    ReturnArr.Add(X(j))
                    If ReturnArr.Count = 3 Then Exit For
                End If
            Next
            Return ReturnArr
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the digits and commas found after the first phone keyword that yields any. With
    ''' Multiple False, the order of the keyword array decides which keyword wins, not where the
    ''' keyword sits in the text.
    ''' </summary>
    Private Function ReturnPhone(ByVal str As String, ByVal strfor As String, ByVal Multiple As Boolean) As ArrayList
        Try
            Dim RetValArr As New ArrayList
            Dim ExtractStr As String = "", Temp1 As String = ""
            Dim i, j, k As Int16, m As Integer
            Dim FilterArr() As String
            If strfor = "P" Then
                FilterArr = New String() {"PHONE:", "PHONE ", "CONTACT", "PH:", "PH ", "PH.NO", "TEL:", "TEL ", "TELEPHONE:", "TELEPHONE ", "+91"}
            ElseIf strfor = "M" Then
                FilterArr = New String() {"MOBILE:", "MOB:", "MOB ", "M:", "CELL:", "CELL ", "MOBILE ", "+91"}
            End If
            For j = 0 To FilterArr.Length - 1
                If InStr(str.ToUpper, FilterArr(j), CompareMethod.Text) > 0 Then
                    ' Only the first occurrence of each keyword is used. Copying starts at the
                    ' keyword itself, so the keyword's letters are filtered out by the digit test
                    ' below.
                    i = InStr(str.ToUpper, FilterArr(j), CompareMethod.Text)
                    For m = i To str.Length
                        If Asc(Mid(str, m, 1)) <> 10 Then
                            ExtractStr = ExtractStr & Mid(str, m, 1)
                        Else
                            Exit For
                        End If
                    Next
                    Dim l As Int16 = 0, f As Boolean = False
                    ' Spaces and tabs are removed so a split number such as "98450 12345" joins
                    ' into one run of digits.
                    ExtractStr = ExtractStr.Replace(" ", "")
                    ExtractStr = ExtractStr.Replace(vbTab, "")
                    For k = 1 To ExtractStr.Length
                        ' After the first digit, five non-digit characters in a row end the
                        ' number, and any digit resets the count. "Tel: 2345678 (Home)" becomes
                        ' "Tel:2345678(Home)", and reading stops after "(Home" with "2345678".
                        If IsNumeric(Mid(ExtractStr, k, 1)) Or Mid(ExtractStr, k, 1) = "," Or Mid(ExtractStr, k, 1) = " " Then
                            Temp1 = Temp1 & Mid(ExtractStr, k, 1)
                            f = True
                            l = 0
                        Else
                            If f = True Then
                                l = l + 1
                                If l >= 5 Then
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    ExtractStr = ""
                    If Temp1.Trim <> "" Then
                        RetValArr.Add(Temp1.Trim)
                        If Multiple = False Then Exit For
                    End If
                    ' Both buffers are reset so the next keyword starts with an empty extraction.
                    Temp1 = ""
                End If
            Next
            Return RetValArr
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return New ArrayList
        End Try
    End Function
    ''' <summary>
    ''' Returns the rest of the line after the first listed keyword that occurs. When no keyword
    ''' matches, the function ends without a Return and yields Nothing.
    ''' </summary>
    Private Function ReturnBirthdate(ByVal str As String) As String
        Dim p As Int16 = 0, k As Int16 = 0, ExtractStr As String
        Dim FilterArr() As String = New String() {"BIRTH DATE:", "BIRTH DATE ", "DATE OF BIRTH:", "DATE OF BIRTH", "DATE OF BIRTH ", "BIRTH DATE", "BIRTHDATE:", "DOB:", "DOB ", "BIRTHDATE "}
        Try
            ' Keywords are tried in array order, so "BIRTH DATE:" is preferred over the bare
            ' "BIRTH DATE" and the value does not begin with the colon.
            For k = 0 To FilterArr.Length - 1
                If InStr(str.ToUpper, FilterArr(k), CompareMethod.Text) > 0 Then
                    p = InStr(str.ToUpper, FilterArr(k), CompareMethod.Text)
                    ' Skips the keyword only, so reading starts right after it. For
                    ' "DOB: 12/03/1985" at position 1, p = 1 + 4 = 5. Reading then stops at
                    ' the first line feed.
                    p = p + (FilterArr(k).Length)
                    For i As Integer = p To str.Length
                        If Asc(Mid(str, i, 1)) <> 10 Then
                            ExtractStr = ExtractStr & Mid(str, i, 1)
                        Else
                            Exit For
                        End If
                    Next
                    Return ExtractStr
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    Private Function ReturnEmail(ByVal str As String, ByVal multiple As Boolean) As ArrayList
        Dim i As Integer, hire As Integer, RetStr2 As String, ReturnValArr As New ArrayList
        Dim RetStr As String = "", ReturnStr As String = ""
        For i = 1 To str.Length
            If InStr(i, str, "@", CompareMethod.Text) > 0 Then
                ' Moving i past this "@" makes the next search start after the current address.
                hire = InStr(i, str, "@", CompareMethod.Text) : i = hire + 1 : RetStr = "" : ReturnStr = "" : RetStr2 = ""
                For k As Integer = hire - 1 To 1 Step -1
                    If Mid(str, k, 1) <> " " And Asc(Mid(str, k, 1)) <> 9 And Asc(Mid(str, k, 1)) <> 10 Then
                        RetStr = RetStr & Mid(str, k, 1)
                    Else
                        Exit For
                    End If
                Next
                For x As Int16 = RetStr.Length To 1 Step -1
                    RetStr2 = RetStr2 & Mid(RetStr, x, 1)
                Next
                For j As Integer = hire To str.Length
                    If Mid(str, j, 1) <> " " And Asc(Mid(str, j, 1)) <> 9 And Asc(Mid(str, j, 1)) <> 10 Then
                        ReturnStr = ReturnStr & Mid(str, j, 1)
                    Else
                        Exit For
                    End If
                Next
                ' A joined result of five characters or fewer, such as a lone "@" or "a@b", is
                ' discarded.
                If (RetStr2 & ReturnStr).Length <= 5 Then
                Else
                    ReturnValArr.Add(RetStr2 & ReturnStr) : If multiple = False Then Exit For
                End If
            Else
                ' When no "@" remains after position i, the scan ends at once instead of checking
                ' each later position.
                Exit For
            End If
        Next
        Return ReturnValArr
    End Function
    ''' <summary>
    ''' Empties RTFResumePath of files but leaves any subfolders. If the folder is missing, it
    ''' creates the ERIR folder under the system temp path and returns without deleting anything.
    ''' </summary>
    Private Sub DelTemp()
        If IO.Directory.Exists(RTFResumePath) = False Then
            IO.Directory.CreateDirectory(IO.Path.GetTempPath & "ERIR")
            Application.DoEvents()
            Exit Sub
        End If
        Dim entries() As String, file As String
        entries = System.IO.Directory.GetFileSystemEntries(RTFResumePath)
        For Each file In entries
            If System.IO.File.Exists(file) Then
                ' Attributes are reset to Normal first so that read-only files can also be
                ' deleted.
                IO.File.SetAttributes(file, IO.FileAttributes.Normal)
                IO.File.Delete(file)
            End If
        Next file
    End Sub
    ''' <summary>
    ''' Blanks every grid row and then sets the defaults that a scan leaves in place when nothing
    ''' matches.
    ''' </summary>
    Private Sub DefaultValue()
        Dim a As DevExpress.XtraVerticalGrid.Rows.EditorRow
        For Each a In VGrid.Rows
            a.Properties.Value = ""
        Next
        Prefix.Properties.Value = "Mr."
        Gender.Properties.Value = "Not Specified"
        maritalStatus.Properties.Value = "Not Specified"
        Jobtype.Properties.Value = "Permanent"
        ' Birth dates are limited to at least 15 years before today, and the default date is 18
        ' years before today.
        rpDOB.MaxValue = DateAdd(DateInterval.Year, -15, Now.Date)
        DOB.Properties.Value = DateAdd(DateInterval.Year, -18, Now.Date)
        If rpPoslvl.Items.Count > 0 Then Poslvl.Properties.Value = rpPoslvl.Items(0)
    End Sub
    ''' <summary>
    ''' Strips layout characters from a value. "(080) 234-5678" becomes "080 2345678", because
    ''' spaces are kept.
    ''' </summary>
    Private Function ReplaceJunk(ByVal str) As String
        Dim arr() As String = New String() {vbTab, vbLf, vbCr, "(", ")", "-", "_", ","}
        Dim i As Int16
        For i = 0 To arr.Length - 1
            str = Replace(str, arr(i), "")
        Next
        Return str
    End Function
    ''' <summary>
    ''' Adds the first column of each row to the list without clearing it first, so repeated calls
    ''' accumulate entries and duplicates.
    ''' </summary>
    Private Sub FillKeyWordList(ByRef keyword As ArrayList, ByVal sql As String)
        Dim rkey As FirebirdSql.Data.FirebirdClient.FbDataReader
        rkey = MyCon.ExecuteReader(sql)
        While rkey.Read
            keyword.Add(rkey(0))
        End While
        rkey.Close()
    End Sub
    ''' <summary>
    ''' Unlike FillKeyWordList, this clears the combo items before reloading them from the first
    ''' column of the query.
    ''' </summary>
    Private Sub FillGridCombo(ByRef cmb As DevExpress.XtraEditors.Repository.RepositoryItemComboBox, ByVal sql As String)
        Dim R As FirebirdSql.Data.FirebirdClient.FbDataReader
        R = MyCon.ExecuteReader(sql)
        cmb.Items.Clear()
        While R.Read
            cmb.Items.Add(R(0))
        End While
        R.Close()
    End Sub
    ''' <summary>
    ''' Converts the source document into RTFResumePath &amp; FileID &amp; ".rtf". Any older copy is
    ''' deleted first, so a failed conversion leaves no stale file.
    ''' </summary>
    Private Function FillMultipleRtf(ByVal strFile As String, ByVal FileID As String) As Boolean
        Dim FR As IO.FileInfo = New IO.FileInfo(strFile)
        If FR.Exists Then
            Dim filepath As String = RTFResumePath & FileID & ".rtf"

            If IO.File.Exists(filepath) Then
                IO.File.SetAttributes(filepath, IO.FileAttributes.Normal)
                IO.File.Delete(filepath)
            End If
            Application.DoEvents()
            ' Conversion runs only when CheckOpen accepts the file. Otherwise the wait dialog is
            ' hidden and the message is shown.
            If CheckOpen(strFile) Then
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Converting document..", "Wait")
                Dim mdoc2rtf As New Doc2Rtf
                Application.DoEvents()
                IO.File.SetAttributes(strFile, IO.FileAttributes.Normal)
                ' The function result is True only when ConvertFile reports success. When the
                ' source file does not exist, the result is never assigned and stays False.
                If mdoc2rtf.ConvertFile(strFile, filepath) Then
                    FillMultipleRtf = True
                Else
                    FillMultipleRtf = False
                End If
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
            Else
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                MyCon.InformationMessage(Message("A43"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                FillMultipleRtf = False
            End If
        Else
            MyCon.InformationMessage(Message("A43"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End If
    End Function
    ''' <summary>
    ''' Positions 0 and 1 have nothing before them.
    ''' </summary>
    Private Sub miPrev_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miPrev.ItemClick
        Try
            If CurPos = 1 Or CurPos = 0 Then Exit Sub
            ' The current values are written back before CurPos changes, so edits made to this
            ' resume are kept when moving to the previous one.
            WriteExtractedval("N")
            CurPos -= 1
            FillResume()
        Catch ex As Exception
        End Try
    End Sub
#End Region
#End Region

End Class
