Partial Public Class frmExtractResume
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Saving runs only when CandidateExist reports no other candidate with the same first name,
    ''' last name, email and date of birth. Education and experience rows are saved only after
    ''' SaveGeneralInfo returns True. MainModule.ChangeInResume is then set before the host form
    ''' closes. If CandidateExist returns False because a name or email is blank or still holds its
    ''' placeholder, saving goes ahead without the duplicate check.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            If CandidateExist() = False Then
                If SaveGeneralInfo() Then
                    SaveEducationInfo()
                    SaveExperienceInfo()
                    MainModule.ChangeInResume = True
                    Me.ParentForm.Close()
                End If
            End If

            ' This runs whether or not the save happened, so a refused save leaves the user on the
            ' first tab. Any exception from the save calls skips this line and reaches the message
            ' box below.
            XtraTabControl1.SelectedTabPageIndex = 0
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the hosting form without saving, so grid rows and field edits not yet written by
    ''' cmdSave are dropped.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.ParentForm.Close()
    End Sub

    Private Sub cmdEduDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEduDelete.Click
        ' Nothing happens when the grid is empty, when the focus is on the filter row, or when no
        ' row is selected. DeleteRow on a filter-row handle would not remove a data row.
        If viewEducation.RowCount = 0 _
        Or viewEducation.IsFilterRow(viewEducation.FocusedRowHandle) _
        Or viewEducation.SelectedRowsCount = 0 Then
            Exit Sub
        End If
        ' The Yes/No prompt defaults to No (Button2), so pressing Enter keeps the row. Only the
        ' focused row is deleted, even when several rows are selected.
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            viewEducation.DeleteRow(viewEducation.FocusedRowHandle)
        End If
    End Sub

    Private Sub cmdExpDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExpDelete.Click
        ' Uses the same three guards as the education grid: an empty grid, focus on the filter
        ' row, or no selection ends the handler before any prompt.
        If viewExperience.RowCount = 0 _
     Or viewExperience.IsFilterRow(viewExperience.FocusedRowHandle) _
     Or viewExperience.SelectedRowsCount = 0 Then
            Exit Sub
        End If
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            viewExperience.DeleteRow(viewExperience.FocusedRowHandle)
        End If
    End Sub

    ''' <summary>
    ''' The DragEnter handlers accept only text data, and only as a copy. For any other format
    ''' Effect stays at its default, so the drop is refused and the matching DragDrop handler never
    ''' runs.
    ''' </summary>
    Private Sub txtMobile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtMobile.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Each DragDrop handler replaces the box's whole text with the dropped string, cut to the
    ''' editor's MaxLength by the 1-based Mid. For example, a 40-character drop onto a box with
    ''' MaxLength 15 keeps characters 1 to 15.
    ''' </summary>
    Private Sub txtMobile1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtMobile.DragDrop
        'This event occurs when the user releases the mouse button to drop 
        txtMobile.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtMobile.Properties.MaxLength)
    End Sub

    Private Sub txtPin1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtPin1.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtPin1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtPin1.DragDrop
        txtPin1.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtPin1.Properties.MaxLength)
    End Sub

    Private Sub txtAdd1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtAdd1.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtAdd1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtAdd1.DragDrop
        txtAdd1.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtAdd1.Properties.MaxLength)
    End Sub

    Private Sub txtAdd2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtAdd2.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtAdd2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtAdd2.DragDrop
        txtAdd2.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtAdd2.Properties.MaxLength)
    End Sub

    Private Sub txtAdd3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtAdd3.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtAdd3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtAdd3.DragDrop
        txtAdd3.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtAdd3.Properties.MaxLength)
    End Sub

    Private Sub txtHphone_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtHphone.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtHphone_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtHphone.DragDrop
        txtHphone.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtHphone.Properties.MaxLength)
    End Sub

    Private Sub txtOphone_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtOphone.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtOphone_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtOphone.DragDrop
        txtOphone.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtOphone.Properties.MaxLength)
    End Sub

    Private Sub txtFName_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtFName.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtFName_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtFName.DragDrop
        txtFName.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtFName.Properties.MaxLength)
    End Sub

    Private Sub txtLName_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtLName.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtLName_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtLName.DragDrop
        txtLName.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtLName.Properties.MaxLength)
    End Sub

    Private Sub txtEmail_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtEmail.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtEmail_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtEmail.DragDrop
        txtEmail.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtEmail.Properties.MaxLength)

    End Sub

    Private Sub txtExperience_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtExperience_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        txtExperience.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtExperience.Properties.MaxLength)
    End Sub

    Private Sub txtExpSal_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtExpSal.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtExpSal_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtExpSal.DragDrop
        txtExpSal.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtExpSal.Properties.MaxLength)
    End Sub

    Private Sub txtSalary_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSalary.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtSalary_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSalary.DragDrop
        txtSalary.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtSalary.Properties.MaxLength)
    End Sub

    Private Sub txtSkills_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSkills.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub txtSkills_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtSkills.DragDrop
        txtSkills.Text = Mid(e.Data.GetData(DataFormats.Text).ToString(), 1, txtSkills.Properties.MaxLength)
    End Sub

    ''' <summary>
    ''' Dragging out of the resume text box is a three-step handshake. MouseDown arms blnmove only
    ''' when text is selected. MouseMove starts the drag. MouseUp disarms it when the button is
    ''' released without a move.
    ''' </summary>
    Private Sub txtres_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRes.MouseDown
        If txtRes.SelectedText.Length > 0 Then
            blnmove = True
        End If
    End Sub

    Private Sub txtres_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRes.MouseMove
        ' DoDragDrop blocks until the drop finishes or is cancelled. Clearing blnmove afterwards
        ' allows one drag per mouse press, even though further MouseMove events arrive while the
        ' button is still down.
        If blnmove Then
            Dim dataTransfer As New System.Windows.Forms.DataObject()
            ' Only the selected text goes into the DataObject, under DataFormats.Text. That is the
            ' format every DragEnter handler here tests for, so the text fields above accept it.
            dataTransfer.SetData(DataFormats.Text, Me.txtRes.SelectedText)
            Me.txtRes.DoDragDrop(dataTransfer, DragDropEffects.Copy)
            blnmove = False
        End If
    End Sub

    Private Sub txtres_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRes.MouseUp
        blnmove = False
    End Sub

    Private Sub chkWordWrap_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkWordWrap.CheckedChanged
        ' Word wrapping in the resume text box follows the check box directly in both directions.
        txtRes.WordWrap = chkWordWrap.Checked
    End Sub

    Private Sub cmbPrefix_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPrefix.SelectedIndexChanged
        ' The gender combo is set from the prefix position: prefix index 1 or 4 selects gender
        ' index 2, and prefix index 0 selects gender index 1. Any other prefix leaves the gender
        ' the user already chose.
        If cmbPrefix.SelectedIndex = 1 Or cmbPrefix.SelectedIndex = 4 Then
            cmbGender.SelectedIndex = 2
        ElseIf cmbPrefix.SelectedIndex = 0 Then
            cmbGender.SelectedIndex = 1
        End If
    End Sub

    Private Sub lstWorkType_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles lstWorkType.Enter
        ' Every time the list gains focus, the first item is selected, replacing any selection
        ' made on an earlier visit.
        lstWorkType.SelectedIndex = 0
    End Sub

    Private Sub viewEducation_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles viewEducation.DoubleClick
        ' EditOpen is set by the grid's MouseUp handler. A double-click opens the editor only when
        ' that click landed on a data cell or row indicator. The add handler is reused with the
        ' Update button as sender.
        If EditOpen = False Then
            Exit Sub
        Else
            cmdEduAdd_Click(cmdEduUpdate, Nothing)
        End If
    End Sub

    Private Sub viewExperience_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles viewExperience.DoubleClick
        ' This mirrors the education grid: editing opens only if the last MouseUp hit test in
        ' viewExperience found a cell or row indicator.
        If EditOpen = False Then
            Exit Sub
        Else
            cmdExpAdd_Click(cmdExpUpdate, Nothing)
        End If
    End Sub

    Private Sub txtFName_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtFName.Enter
        ' The check matches the exact placeholder after trimming. It is case-sensitive here, but
        ' CandidateExist compares it in upper case.
        If Trim(txtFName.Text) = "[ First Name ]" Then
            txtFName.Text = ""
        End If
    End Sub

    Private Sub txtLName_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtLName.Enter
        If Trim(txtLName.Text) = "[ Last Name ]" Then
            txtLName.Text = ""
        End If
    End Sub

    Private Sub txtFName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtFName.Leave

        ' A blank name gets its placeholder back. A changed name triggers the duplicate check
        ' right away, which can bring up the duplicate prompt before Save is pressed.
        If Trim(txtFName.Text) = "" Then
            txtFName.Text = "[ First Name ]"
        End If

        CandidateExist()

    End Sub

    Private Sub txtLName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtLName.Leave

        ' Mirrors the first-name handler: the placeholder is restored when the box is blank, then
        ' the duplicate lookup runs.
        If Trim(txtLName.Text) = "" Then
            txtLName.Text = "[ Last Name ]"
        End If

        CandidateExist()


    End Sub

    ''' <summary>
    ''' Returns True only when a matching candidate was found and the user answered the prompt. Any
    ''' blank or placeholder name, a blank email, or no match leaves the default False. It is called
    ''' from Leave and Validating events as well as from Save, so it can reload the form into Edit
    ''' mode before any save.
    ''' </summary>
    Private Function CandidateExist() As Boolean
        If Not Trim(txtFName.Text) = "" Then
            If Not Trim(txtFName.Text).ToUpper = "[ FIRST NAME ]" Then
                If Not Trim(txtLName.Text) = "" Then
                    If Not Trim(txtLName.Text).ToUpper = "[ LAST NAME ]" Then
                        If Not Trim(txtEmail.Text) = "" Then

                            Dim strSql, exist As String
                            Dim ins(5) As String
                            ' The query matches the upper-cased first name, last name and email,
                            ' plus the date of birth formatted as yyyy/MM/dd (5 March 1990 becomes
                            ' '1990/03/05'). Excluding CntCode equal to TCandCode stops a
                            ' candidate being edited from matching itself. Only ins(0) of the
                            ' six-slot array is used.
                            ins(0) = "Select CntCode From CANDIDATE Where UPPER(FNAME) = '" & ReplaceStr(txtFName.Text).ToUpper & "' And " & _
                            " UPPER(LNAME) = '" & ReplaceStr(txtLName.Text).ToUpper & "' And UPPER(EMAIL1) = '" & ReplaceStr(txtEmail.Text).ToUpper & "'" & _
                            " And  DOB = '" & Format(dtpDOB.EditValue, "yyyy/MM/dd") & "' And CntCode <> " & TCandCode & " "
                            strSql = ins(0)
                            ' IIf evaluates both of its branches, so the scalar query runs twice:
                            ' once for the Nothing test and once for the value. No matching row
                            ' yields 0.
                            exist = IIf(IsNothing(MyCon.ExecuteScalar(strSql)), 0, MyCon.ExecuteScalar(strSql))


                            ' A found code such as "152" gives Val 152, which is non-zero, so the
                            ' user is asked whether to load that record.
                            If Not Val(exist) = 0 Then
                                If MyCon.InformationMessage(Message("A117"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                                    ' Answering Yes switches this form to Edit on the existing
                                    ' record. TCandCode takes the found code, so the CntCode <>
                                    ' filter now excludes that record from later checks.
                                    ' EditResumePath is copied right after ShowGeneralInfo, before
                                    ' education and experience are loaded. The registration date
                                    ' is locked.
                                    TCandCode = Val(exist)
                                    Mode = "Edit"
                                    ShowGeneralInfo(TCandCode)
                                    EditResumePath = txtResumePath.Text
                                    ShowEducationalInfo(TCandCode)
                                    ShowExperienceInfo(TCandCode)
                                    dtpRegDate.Enabled = False
                                    CandidateExist = True
                                Else
                                    ' Answering No still returns True, so cmdSave skips its save.
                                    ' The host form is then closed.
                                    CandidateExist = True
                                    Me.ParentForm.Close()
                                End If

                                ' txtEmail.Tag becomes 1 after either answer, but only when a
                                ' duplicate was found.
                                txtEmail.Tag = 1
                            Else
                                CandidateExist = False
                            End If


                        End If
                    End If
                End If
            End If
        End If
    End Function

    Private Sub txtEmail_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmail.Validating
        ' The same duplicate check also runs on email validation, email Leave and date-of-birth
        ' Leave. It only queries once both names and the email are filled.
        CandidateExist()
    End Sub

    Private Sub dtpDOB_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDOB.Leave
        CandidateExist()
    End Sub

    Private Sub txtExpSal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExpSal.KeyPress
        ' The key filter allows digits, backspace (code 8) and one decimal point. With "12.5"
        ' already typed, another "." is swallowed. A first "." is let through.
        If ((e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = ".") Or Asc(e.KeyChar) = 8) Then
            If e.KeyChar = "." And InStr(txtExpSal.Text, ".", CompareMethod.Text) > 0 Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtSalary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalary.KeyPress
        ' The same filter is applied to the salary box: digits, backspace and at most one decimal
        ' point per text.
        If ((e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = ".") Or Asc(e.KeyChar) = 8) Then
            If e.KeyChar = "." And InStr(txtSalary.Text, ".", CompareMethod.Text) > 0 Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub


    Private Sub txtExperience_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtExperience.Leave
        ' Only the part before the first dot and the part between the first and second dots are
        ' used. A fraction starting with "0" is reparsed as a whole number, so "3.05" becomes 3.5
        ' and "5.00" becomes 5. An empty fraction makes "5." become 5. Fractions such as "2.25"
        ' are left unchanged.
        If InStr(Trim(txtExperience.Text), ".", CompareMethod.Text) <> 0 Then
            Dim Words() As String
            Dim intthis As Integer

            Words = Split(txtExperience.Text, ".")
            If InStr(Words(1), "0", CompareMethod.Text) = 1 Then
                intthis = Val(Words(1))
                txtExperience.Text = Val(Words(0) & "." & intthis)
            ElseIf Trim(Words(1)) = "" Then
                txtExperience.Text = Val(Words(0) & "." & 0)
            End If
        End If
    End Sub

    Private Sub txtExperience_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtExperience.EditValueChanged

    End Sub

    Private Sub viewEducation_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewEducation.MouseUp
        Try

            ' EditOpen is cleared first, so an exception thrown by the hit test, which the empty
            ' Catch swallows, leaves double-click editing off.
            EditOpen = False
            Dim TC As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            TC = viewEducation.CalcHitInfo(New Point(e.X, e.Y))
            ' The hit-test kind is compared by its enum name as text. Only a data cell or the row
            ' indicator column arms the double-click handler. Headers, the filter row and empty
            ' space do not.
            If TC.HitTest.ToString = "RowCell" Or TC.HitTest.ToString = "RowIndicator" Then
                EditOpen = True
            Else
                EditOpen = False
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub viewExperience_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewExperience.MouseUp
        Try
            ' Same arming logic as the education grid, kept separate because each grid has its own
            ' view and hit test. Both grids write the one shared EditOpen flag.
            EditOpen = False
            Dim TC As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            TC = viewExperience.CalcHitInfo(New Point(e.X, e.Y))
            If TC.HitTest.ToString = "RowCell" Or TC.HitTest.ToString = "RowIndicator" Then
                EditOpen = True
            Else
                EditOpen = False
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        ' On moving to the second tab (index 1), focus goes to the education Add button so
        ' keyboard entry starts there.
        If XtraTabControl1.SelectedTabPageIndex = 1 Then
            cmdEduAdd.Focus()
        End If
    End Sub

    Private Sub txtCity1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity1.KeyPress
        ' Backspace (code 8) clears the city text and resets its Tag to 0. Any other key opens the
        ' ShowQuick lookup, seeded with the typed character.
        If Asc(e.KeyChar) = 8 Then
            txtCity1.Text = ""
            txtCity1.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtCity1, Message("City"), "City", "Code", True, "STCT", e.KeyChar, False, 0)
        End If
    End Sub

    Private Sub txtCity1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtCity1.DoubleClick
        ' A double-click opens the same city lookup with an empty starting string instead of a
        ' typed character.
        ShowQuick(Me.ParentForm, txtCity1, Message("City"), "City", "Code", True, "STCT", "", False, 0)
    End Sub

    Private Sub txtState_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtState.KeyPress
        ' Follows the city pattern: backspace clears the state and zeroes its Tag, and other keys
        ' open the lookup seeded with the key.
        If Asc(e.KeyChar) = 8 Then
            txtState.Text = ""
            txtState.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtState, Message("State"), "State/County", "Code", True, "STAT", e.KeyChar, False, 0)
        End If
    End Sub

    Private Sub txtState_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtState.DoubleClick
        ShowQuick(Me.ParentForm, txtState, Message("State"), "State/County", "Code", True, "STAT", "", False, 0)
    End Sub

    Private Sub txtCountry1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCountry1.KeyPress
        ' Follows the same pattern for the country: backspace clears the text and resets Tag to 0,
        ' and any other character opens the lookup.
        If Asc(e.KeyChar) = 8 Then
            txtCountry1.Text = ""
            txtCountry1.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtCountry1, Message("Country"), "Country", "Code", True, "COUN", e.KeyChar, False, 0)
        End If
    End Sub

    Private Sub txtCountry1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        ShowQuick(Me.ParentForm, txtCountry1, Message("Country"), "Country", "Code", True, "COUN", "", False, 0)
    End Sub

    Private Sub txtEmail_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtEmail.Leave
        ' Leaving the email box reruns the duplicate lookup after the Validating check, so the
        ' query can run twice per exit.
        CandidateExist()
    End Sub

    Private Sub txtPoslvl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPosLvl.KeyPress
        ' Backspace clears the position level and zeroes its Tag. Other keys open the
        ' position-level lookup, seeded with the character.
        If Asc(e.KeyChar) = 8 Then
            txtPosLvl.Text = ""
            txtPosLvl.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtPosLvl, Message("Position"), "Position Level", "Code", True, "POSL", e.KeyChar, False, 0)
        End If
    End Sub

    Private Sub txtPoslvl_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtPosLvl.DoubleClick
        ' A double-click opens the position-level lookup with no seed character.
        ShowQuick(Me.ParentForm, txtPosLvl, Message("Position"), "Position Level", "Code", True, "POSL", "", False, 0)
    End Sub

End Class
