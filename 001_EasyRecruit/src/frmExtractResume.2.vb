' Pulls candidate details out of a resume loaded as text into the txtRes rich-text box, and fills
' the entry form with them when the control loads. The load handler passes the whole resume text
' to the name, phone and e-mail scanners. Each scanner looks for a label word such as "Name",
' "Phone" or "Mobile" and copies the characters that follow, stopping at a line feed, a space or a
' run of non-digits. ReturnName joins first and last name with "@", and the load handler splits
' them apart again. Add mode then fills default lookups, while edit mode loads the stored
' candidate through TCandCode.
Partial Public Class frmExtractResume
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Returns the words after the first "NAME" as the first word, then "@", then the second word
    ''' and any further words separated by spaces. For "Name: John Smith Jr" the text after the
    ''' colon trims to "John Smith Jr", so the result is "John@Smith Jr".
    ''' </summary>
    Private Function ReturnName(ByVal str As String) As String
        'Function To Return Name From Resume.
        Dim NarS As String = ""
        Dim word As String = ""
        Dim strword() As String = {"NAME"}
        Dim strA() As String
        Dim II As Short
        Try
            For II = 0 To strword.Length - 1
                If (InStr(str.ToUpper, strword(II), CompareMethod.Text) > 0) Then
                    ' strind is the one-based position just past the keyword, so the colon search
                    ' below starts there.
                    Dim strind As Integer = InStr(str.ToUpper, (strword(II)), CompareMethod.Text) + strword(II).Length
                    Dim SI As Integer
                    ' The colon found is the first one anywhere after the keyword, not only on the
                    ' same line. With no colon at all, reading starts two characters past the
                    ' keyword, which skips one separator character.
                    If InStr(strind, str.ToUpper, ":", CompareMethod.Text) > 0 Then
                        SI = InStr(strind, str.ToUpper, ":", CompareMethod.Text) + 1
                    Else
                        SI = strind + 2
                    End If
                    Dim I As Integer
                    ' Copies up to, but not including, the first line feed. A carriage return
                    ' before it stays in NarS until the Trim below removes it.
                    For I = SI To str.Length
                        If Asc(Mid(str, I, 1)) <> 10 Then
                            NarS = NarS & Mid(str, I, 1)
                        Else
                            Exit For
                        End If
                    Next
                    If NarS <> "" Then
                        NarS = NarS.Trim
                        ' Splitting on single spaces keeps empty entries, so a double space can
                        ' put an empty word into the first or second slot of the result.
                        strA = NarS.Split(" ")
                    Else
                        ' This fallback runs when nothing follows the colon. Find gives a
                        ' zero-based index while Mid is one-based, so adding 5 starts the
                        ' 38-character slice right after the four letters of "Name". Colons become
                        ' spaces before the junk filter.
                        strA = ReplaceStrWithJunk(Replace(Mid(str, txtRes.Find("Name", RichTextBoxFinds.WholeWord) + 5, 38), ":", " ", 1, -1, CompareMethod.Text)).Split(" ")
                    End If
                Else
                    If txtRes.Find("Name", RichTextBoxFinds.WholeWord) >= 0 Then
                        strA = ReplaceStrWithJunk(Replace(Mid(str, txtRes.Find("Name", RichTextBoxFinds.WholeWord) + 5, 38), ":", " ", 1, -1, CompareMethod.Text)).Split(" ")
                    Else
                        ' When Find reports -1 there is no slice, and the empty array leaves the
                        ' result empty.
                        strA = New String() {}
                    End If
                End If
            Next
            ' One word or none leaves word as an empty string, which the load handler turns into a
            ' blank last name.
            If strA.Length >= 2 Then
                Dim szII As Short
                For szII = 0 To strA.Length - 1
                    If szII = 0 Then
                        word = strA(0).Trim
                    ElseIf szII = 1 Then
                        word = word & "@" & strA(1).Trim
                    Else
                        word = word & " " & strA(szII)
                    End If
                Next
            End If
            ReturnName = word
        Catch ex As Exception
            ReturnName = ReturnName
        End Try
    End Function
    ''' <summary>
    ''' Removes colons and carriage returns before passing the text to ReplaceStr.
    ''' </summary>
    Private Function Trim1(ByVal str As String) As String
        'Function is used to replace the ":" in the string
        Dim tepStr As String = Replace(str, ":", "")
        tepStr = Replace(tepStr, Chr(13), "")
        Trim1 = ReplaceStr(tepStr)
    End Function
    Private Function ReturnEmail1(ByVal str As String) As String
        'Function will return the email address in the string.
        Dim KK As Short
        ' Builds a window around each "@" found: up to 15 characters before it (fewer near the
        ' start), then the "@" and the 14 characters after it. Each window is trimmed and ends
        ' with CrLf. For an "@" at position 5, the window is characters 1 to 4 followed by
        ' characters 5 to 19.
        For KK = 1 To str.Length - 1
            If (Mid(str, KK, 1) = "@") Then
                ReturnEmail1 = ReturnEmail1 + Trim(Mid(str, Math.Max(1, KK - 15), Math.Min(15, KK - 1)) & Mid(str, KK, 15)) & vbCrLf
            End If
        Next
        ReturnEmail1 = ReplaceStr(ReturnEmail1)
    End Function
    Private Function ReturnEmail(ByVal str As String) As String
        'Function will return the email address in the string.
        Dim RevStr As String
        ' Only the first "@" is used. The address runs outwards from it until a space, tab or line
        ' feed on either side.
        Try
            If InStr(str, "@", CompareMethod.Text) > 0 Then
                Dim EI As Short
                EI = InStr(str, "@", CompareMethod.Text)
                Dim EM1 As String = ""
                Dim word As String = ""
                ' Walks backwards from the character before "@", so EM1 holds the local part
                ' reversed.
                For EI1 As Integer = EI - 1 To 1 Step -1
                    If Mid(str, EI1, 1) <> " " And Asc(Mid(str, EI1, 1)) <> 9 And Asc(Mid(str, EI1, 1)) <> 10 Then
                        EM1 = EM1 & Mid(str, EI1, 1)
                    Else
                        Exit For
                    End If
                Next
                Dim EI11 As Short
                For EI11 = EM1.Length To 1 Step -1
                    RevStr = RevStr & Mid(EM1, EI11, 1)
                Next
                For EI2 As Integer = EI To str.Length
                    If Mid(str, EI2, 1) <> " " And Asc(Mid(str, EI2, 1)) <> 9 And Asc(Mid(str, EI2, 1)) <> 10 Then
                        word = word & Mid(str, EI2, 1)
                    Else
                        Exit For
                    End If
                Next
                ' With no "@" in the text, this assignment never runs and the function returns
                ' Nothing.
                ReturnEmail = RevStr & word
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Function
    ''' <summary>
    ''' Keeps digits, ASCII letters and the listed punctuation in their original order and drops
    ''' every other character. Empty or whitespace-only input returns Nothing, because the result is
    ''' never assigned.
    ''' </summary>
    Private Function StringVal(ByVal str As String) As String
        'Function will convert the string into string value.
        If Trim(str) <> "" Then
            Dim cou As Integer
            For cou = 1 To str.Length()
                If (Mid(str, cou, 1) >= "0" And Mid(str, cou, 1) <= "9") Or (Mid(str, cou, 1) >= "A" And Mid(str, cou, 1) <= "Z") Or (Mid(str, cou, 1) >= "a" And Mid(str, cou, 1) <= "z") Or _
                (Mid(str, cou, 1) = ".") Or _
                (Mid(str, cou, 1) = "(") Or _
                (Mid(str, cou, 1) = ")") Or _
                (Mid(str, cou, 1) = "=") Or _
                (Mid(str, cou, 1) = "-") Or _
                (Mid(str, cou, 1) = ",") Or _
                (Mid(str, cou, 1) = "*") Or _
                (Mid(str, cou, 1) = " ") Or _
                (Mid(str, cou, 1) = "[") Or _
                (Mid(str, cou, 1) = "]") Or _
                (Mid(str, cou, 1) = "{") Or _
                (Mid(str, cou, 1) = "}") Or _
                (Mid(str, cou, 1) = "/") Or _
                (Mid(str, cou, 1) = "+") Or _
                (Mid(str, cou, 1) = "<") Or _
                (Mid(str, cou, 1) = ">") Or _
                (Mid(str, cou, 1) = ":") Or _
                (Mid(str, cou, 1) = "%") Or _
                (Mid(str, cou, 1) = "&") Or _
                (Mid(str, cou, 1) = "!") Or _
                (Mid(str, cou, 1) = "\") Or _
                (Mid(str, cou, 1) = "|") Or _
                (Mid(str, cou, 1) = "@") _
                Then
                    StringVal = StringVal + Mid(str, cou, 1)
                End If
            Next
            StringVal = StringVal
        Else
        End If
    End Function
    ''' <summary>
    ''' Applies the same character filter as StringVal, adds the apostrophe, and trims the kept
    ''' text. Blank input returns Nothing, and any exception is shown in a message box rather than
    ''' passed to the caller.
    ''' </summary>
    Public Function ReplaceStrWithJunk(ByVal str As String) As String
        Dim StrVal As String
        Dim I As Integer
        Try
            StrVal = ""
            If Trim(str) <> "" Then
                For I = 1 To str.Length()
                    If (Mid(str, I, 1) >= "0" And Mid(str, I, 1) <= "9") Or (Mid(str, I, 1) >= "a" And Mid(str, I, 1) <= "z") Or (Mid(str, I, 1) >= "A" And Mid(str, I, 1) <= "Z") Or (Mid(str, I, 1) >= "a" And Mid(str, I, 1) <= "z") Or _
                        (Mid(str, I, 1) = ".") Or _
                        (Mid(str, I, 1) = "(") Or _
                        (Mid(str, I, 1) = ")") Or _
                        (Mid(str, I, 1) = "=") Or _
                        (Mid(str, I, 1) = "-") Or _
                        (Mid(str, I, 1) = ",") Or _
                        (Mid(str, I, 1) = "*") Or _
                        (Mid(str, I, 1) = " ") Or _
                        (Mid(str, I, 1) = "[") Or _
                        (Mid(str, I, 1) = "]") Or _
                        (Mid(str, I, 1) = "{") Or _
                        (Mid(str, I, 1) = "}") Or _
                        (Mid(str, I, 1) = "/") Or _
                        (Mid(str, I, 1) = "+") Or _
                        (Mid(str, I, 1) = "<") Or _
                        (Mid(str, I, 1) = ">") Or _
                        (Mid(str, I, 1) = ":") Or _
                        (Mid(str, I, 1) = "%") Or _
                        (Mid(str, I, 1) = "&") Or _
                        (Mid(str, I, 1) = "!") Or _
                        (Mid(str, I, 1) = "\") Or _
                        (Mid(str, I, 1) = "|") Or _
                        (Mid(str, I, 1) = "@") Or _
                        (Mid(str, I, 1) = "'") Or _
                        (Mid(str, I, 1) = "/") Or _
                        (Mid(str, I, 1) = "'") _
                        Then
                        StrVal = StrVal & Mid(str, I, 1)
                    End If
                Next
                ReplaceStrWithJunk = Trim(StrVal)
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message(), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Function
    ''' <summary>
    ''' Returns the filtered 40-character slice that follows a label, or "" when the label is not
    ''' found.
    ''' </summary>
    Private Function PhoneSlice(ByVal txt As System.Windows.Forms.RichTextBox, ByVal label As String) As String
        Dim pos As Integer = txt.Find(label, RichTextBoxFinds.WholeWord)
        If pos < 0 Then Return ""
        ' Colons are turned into spaces before filtering. As a result, "Phone: 123" starts its
        ' slice at the colon, and after trimming the slice begins with "123".
        Return ReplaceStrWithJunk(Replace(Mid(txt.Text, pos + 6, 40), ":", " ", 1, -1, CompareMethod.Text))
    End Function
    Private Function PhoneStr(ByVal txt As System.Windows.Forms.RichTextBox)
        Dim Mob As String
        Dim Mob1 As String
        Dim Mob2 As String
        Dim Mob3 As String
        ' Every label gets the same +6 offset, so each 40-character slice starts five characters
        ' after the label's first letter, and longer labels leave part of the label in the slice.
        ' When Find returns -1, the slice is blank.
        Mob = PhoneSlice(txt, "Phone No")
        Mob1 = PhoneSlice(txt, "Phone")
        Mob2 = PhoneSlice(txt, "Ph No.")
        Mob3 = PhoneSlice(txt, "Contact No.")
        ' The labels are tried in this fixed order and the first non-blank slice wins. When all
        ' four are blank, the result is Nothing.
        If Trim(Mob) <> "" Then
            PhoneStr = Mob
        ElseIf Trim(Mob1) <> "" Then
            PhoneStr = Mob1
        ElseIf Trim(Mob2) <> "" Then
            PhoneStr = Mob2
        ElseIf Trim(Mob3) <> "" Then
            PhoneStr = Mob3
        Else
        End If
    End Function
    ''' <summary>
    ''' Rewrites the editor's text in place so it keeps only digits and commas, so "98,765 x"
    ''' becomes "98,765". Blank text is left untouched.
    ''' </summary>
    Private Sub NumericVal(ByVal txt As DevExpress.XtraEditors.TextEdit)
        'Function will return the string with numeric values.
        Dim temp As String
        If Trim(txt.Text) <> "" Then
            For I As Integer = 1 To txt.Text.Length()
                If (Mid(txt.Text, I, 1) >= "0" And Mid(txt.Text, I, 1) <= "9") Or (Mid(txt.Text, I, 1) = ",") Then
                    temp = temp & Mid(txt.Text, I, 1)
                End If
            Next
            txt.Text = temp
        End If
    End Sub
    Private Function ReturnPhone(ByVal str As String, ByVal strfor As String) As String
        'Function will return the phone number from th string.
        Try
            Dim tempstr As String = ""
            Dim PhoneNo As String = ""
            Dim FJ As Short
            Dim arWord() As String
            ' strfor picks the keyword list: "P" for phone numbers and "M" for mobile numbers.
            If strfor = "P" Then
                'For the the phone number
                arWord = New String() {"PHONE:", "PHONE ", "TEL:", "TEL", "TELEPHONE:", "TELEPHONE ", "CONTACT"}
            ElseIf strfor = "M" Then
                'For the mobile number
                arWord = New String() {"MOBILE:", "MOBILE ", "MOB:", "MOB ", "CELL:", "CELL "}
            End If
            Dim I As Short
            ' The first keyword in list order that appears anywhere in the upper-cased text wins,
            ' not the one that appears earliest in the text. For example, "TEL" also matches
            ' inside "TELEPHONE".
            For I = 0 To arWord.Length - 1
                If InStr(str.ToUpper, arWord(I), CompareMethod.Text) > 0 Then
                    FJ = InStr(str.ToUpper, arWord(I), CompareMethod.Text)
                    ' Copies from the start of the keyword up to the first line feed. The
                    ' keyword's own letters come before any digit, so the digit scan below ignores
                    ' them.
                    For Index As Integer = FJ To str.Length
                        If Asc(Mid(str, Index, 1)) <> 10 Then
                            tempstr = tempstr & Mid(str, Index, 1)
                        Else
                            Exit For
                        End If
                    Next
                    Dim Room As Short = 0
                    Dim GotOne As Boolean = False
                    ' After the first digit, Room counts consecutive non-digits and resets on
                    ' every digit. This joins digits separated by gaps of one or two characters,
                    ' and a third non-digit in a row stops the scan. "Phone: 98-765 43210 ext"
                    ' yields "9876543210", stopping at the "x".
                    For J As Short = 1 To tempstr.Length
                        If IsNumeric(Mid(tempstr, J, 1)) Then
                            PhoneNo = PhoneNo & Mid(tempstr, J, 1)
                            GotOne = True
                            Room = 0
                        Else
                            If GotOne = True Then
                                Room = Room + 1
                                If Room >= 3 Then Exit For
                            End If
                        End If
                    Next
                    ' The function returns after the first matching keyword, even when that line
                    ' holds no digits, in which case the result is "". If no keyword matches at
                    ' all, the result is Nothing.
                    ReturnPhone = PhoneNo
                    Exit Function
                End If
            Next
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Function
    Private Sub frmExtractResume_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes Enter trigger Save and Esc trigger Close on the hosting form.
        Me.ParentForm.AcceptButton = cmdSave
        Me.ParentForm.CancelButton = cmdClose

        Try
            Dim dtrTemp As FirebirdSql.Data.FirebirdClient.FbDataReader
            Dim Strval() As String
            txtResumePath.Text = ResumePath
            ' FillRtf loads the resume file into txtRes. On failure the form closes: the Finally
            ' block still runs, but the call to cmbPrefix_SelectedIndexChanged at the end is
            ' skipped.
            If FillRtf(ResumePath, txtRes) = False Then
                MyCon.InformationMessage(Message("A166"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.ParentForm.Close()
                Exit Sub
            End If
            Try
                ' "John@Smith Jr" gives first name "John" and last name "Smith Jr". An empty
                ' result splits into one empty element, which clears both boxes. Three or more
                ' parts match no branch and leave the boxes as they were.
                Strval = ReturnName(txtRes.Text).Split("@")
                If Strval.Length = 0 Then
                    txtFName.Text = ""
                    txtLName.Text = ""
                ElseIf Strval.Length = 1 Then
                    txtFName.Text = Strval(0)
                    txtLName.Text = ""
                ElseIf Strval.Length = 2 Then
                    txtFName.Text = Strval(0)
                    txtLName.Text = Strval(1)
                End If
            Catch ex As Exception
                txtFName.Text = ""
                txtLName.Text = ""
            End Try
            txtHphone.Text = ReturnPhone(txtRes.Text, "P")
            txtMobile.Text = ReturnPhone(txtRes.Text, "M")
            txtEmail.Text = ReturnEmail(txtRes.Text)
            ' The registration date cannot be later than today. Date of birth defaults to 18 years
            ' ago and cannot be later than 15 years ago.
            dtpRegDate.Properties.MaxValue = Now.Date
            dtpDOB.EditValue = DateAdd(DateInterval.Year, -18, Now.Date)
            dtpDOB.Properties.MaxValue = DateAdd(DateInterval.Year, -15, Now.Date)
            If Mode = "Add" Then
                cmbPrefix.SelectedIndex = 0
                cmbGender.SelectedIndex = 0
                cmbMaritalStatus.SelectedIndex = 0
                cmbStatus.SelectedIndex = 0
                dtpRegDate.EditValue = Now.Date

                ' The first active STAT row becomes the default state, with Text showing Name and
                ' Tag keeping Code. Column keys are looked up in upper case, matching how Firebird
                ' reports unquoted identifiers.
                dtrTemp = MyCon.ExecuteReader("Select Code,Name From MISCMST Where CatCode = 'STAT' And DFLAG = 1 AND FLAG = 1 ")
                If dtrTemp.Read Then
                    txtState.Text = dtrTemp("Name".ToUpper)
                    txtState.Tag = dtrTemp("Code".ToUpper)
                End If
                dtrTemp.Close()
                ' The same pattern fills the default country from the first active COUN row. The
                ' previous reader is closed first.
                dtrTemp = MyCon.ExecuteReader("Select Code,Name From MISCMST Where CatCode = 'COUN' And DFLAG = 1 AND FLAG = 1 ")
                If dtrTemp.Read Then
                    txtCountry1.Text = dtrTemp("Name".ToUpper)
                    txtCountry1.Tag = dtrTemp("Code".ToUpper)
                End If
                dtrTemp.Close()
                ' In add mode, both grids are loaded with the fixed value -9999999 in place of a
                ' candidate code.
                ShowEducationalInfo(-9999999)
                ShowExperienceInfo(-9999999)
                dtpRegDate.Enabled = True
                EditResumePath = ""
            Else
                ShowGeneralInfo(TCandCode)
                ' EditResumePath is read after ShowGeneralInfo runs, so it holds whatever path the
                ' text box shows at that point.
                EditResumePath = txtResumePath.Text
                ShowEducationalInfo(TCandCode)
                ShowExperienceInfo(TCandCode)
                ' The registration date stays locked while an existing candidate is being edited.
                dtpRegDate.Enabled = False
            End If
            txtEmail.Tag = 0
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            ' OptimizeMemory runs on every path, including the early close and any caught
            ' exception.
            OptimizeMemory()
        End Try
        ' This call sits outside the Try block, so the prefix handler still runs after a caught
        ' exception. It is called directly, with Nothing for both sender and event arguments.
        cmbPrefix_SelectedIndexChanged(Nothing, Nothing)
    End Sub

End Class
