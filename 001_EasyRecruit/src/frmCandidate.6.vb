Imports System.IO
Partial Public Class frmCandidate
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Controls "
    ''' <summary>
    ''' Saving runs only when CandidateExist returns False. When it returns True, either the form
    ''' has switched to editing an existing record or the form has been closed, so nothing is
    ''' written. SaveGeneralInfo must succeed before the education and experience rows are saved.
    ''' Setting DialogResult on a modally shown parent form closes it and reports OK to the caller.
    ''' Any exception is shown as a message instead of propagating.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If CandidateExist() = True Then
            Else
                If SaveGeneralInfo() = True Then
                    SaveEducationInfo()
                    SaveExperienceInfo()
                    SaveTrue = True
                    ChangeInCandidate = True
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.ParentForm.Close()
    End Sub

    Private Sub cmdEduDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEduDelete.Click
        ' The row is left alone when the grid is empty, when the focused row is the filter row, or
        ' when no row is selected. Or does not short-circuit, so all three conditions are always
        ' evaluated.
        If viewEducation.RowCount = 0 Or viewEducation.IsFilterRow(viewEducation.FocusedRowHandle) Or viewEducation.SelectedRowsCount = 0 Then Exit Sub
        ' The confirmation defaults to the second button (No), so pressing Enter does not delete.
        ' Only the focused row is removed, even when several rows are selected.
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            viewEducation.DeleteRow(viewEducation.FocusedRowHandle)
        End If
    End Sub

    Private Sub cmdExpDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpDelete.Click
        ' These are the same guards as the education delete: an empty grid, the filter row, or no
        ' selection exits without asking.
        If viewExperience.RowCount = 0 Or viewExperience.IsFilterRow(viewExperience.FocusedRowHandle) Or viewExperience.SelectedRowsCount = 0 Then Exit Sub
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            viewExperience.DeleteRow(viewExperience.FocusedRowHandle)
        End If
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim fdlg As New OpenFileDialog
        Try
            fdlg.Filter = "Word Document(*.doc,*.docx)|*.doc;*.docx"
            If fdlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim f As FileInfo = New FileInfo(fdlg.FileName)

                ' 276480 bytes is 270 × 1024, so any file of 270 KB or more is refused before the
                ' other checks run.
                If f.Length >= 276480 Then
                    MyCon.InformationMessage(Message("A164"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End If

                ' The extension is compared in upper case, so ".Doc" or ".DOCX" pass. This also
                ' refuses names typed into the dialog that slip past its filter.
                If Path.GetExtension(fdlg.FileName).ToUpper <> ".DOC" And Path.GetExtension(fdlg.FileName).ToUpper <> ".DOCX" Then
                    MyCon.InformationMessage(Message("A205"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End If

                ' The full path, not just the file name, is limited to 255 characters. A rejected
                ' file leaves txtResumePath unchanged.
                If fdlg.FileName.Length > 255 Then
                    MyCon.InformationMessage(Message("A206"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End If

                txtResumePath.Text = fdlg.FileName
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            ' The dialog is disposed in Finally, so it is released on every exit path, including
            ' the early Exit Sub branches.
            fdlg.Dispose()
        End Try
    End Sub

    Private Sub frmCandidate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()

        ' Enter triggers Save and Escape triggers Close on the hosting form.
        Me.ParentForm.AcceptButton = cmdSave
        Me.ParentForm.CancelButton = cmdClose

        SaveTrue = False
        ' Dates of birth later than the date exactly 15 years before today cannot be picked.
        dtpDOB.Properties.MaxValue = DateAdd(DateInterval.Year, -15, Now.Date)

        ' Defaults are applied only when adding. Edit mode keeps whatever values the loaded record
        ' supplies.
        If Mode = "Add" Then
            cmbPrefix.SelectedIndex = 0
            cmbGender.SelectedIndex = 0
            cmbMaritalStatus.SelectedIndex = 0
            cmbStatus.SelectedIndex = 0
            dtpRegDate.EditValue = Now.Date

            Dim myReader As FirebirdSql.Data.FirebirdClient.FbDataReader ' DataReader
            ' The first matching STAT row becomes the default state, with its name shown in Text
            ' and its code kept in Tag. The column names are passed in upper case, as in "NAME",
            ' to match the reader's field names. If no row matches, the field stays empty.
            myReader = MyCon.ExecuteReader("Select Code,Name From MISCMST Where CatCode = 'STAT' And DFLAG = 1 AND FLAG = 1 ")   ' Execute SELECT SQL
            If myReader.Read Then
                txtState.Text = myReader.Item("Name".ToUpper)
                txtState.Tag = myReader.Item("Code".ToUpper)
            End If
            myReader.Close()

            ' The country default comes from the first COUN row in the same way. The reader is
            ' reused, so the previous one must be closed first.
            myReader = MyCon.ExecuteReader("Select Code,Name From MISCMST Where CatCode = 'COUN' And DFLAG = 1 AND FLAG = 1 ")   ' Execute SELECT SQL
            If myReader.Read Then
                txtCountry1.Text = myReader.Item("Name".ToUpper)
                txtCountry1.Tag = myReader.Item("Code".ToUpper)
            End If
            myReader.Close()

            txtExperience.Text = 0
        End If
        ' Tag starts at 0 here. CandidateExist sets it to 1 once a duplicate has been found.
        txtEmail.Tag = 0

        XtraTabControl1.SelectedTabPageIndex = 0
        txtFName.Focus()

        cmdSave.Enabled = True

        ' Calling the handler directly lines the gender up with the prefix that was just chosen,
        ' without waiting for a user change.
        cmbPrefix_SelectedIndexChanged(Nothing, Nothing)

    End Sub
#End Region

#Region " Generals "
    Private Sub cmbPrefix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrefix.SelectedIndexChanged
        ' Prefix index 1 or 4 selects gender index 2, and index 0 selects gender index 1. Any
        ' other prefix leaves the gender as it is.
        If (cmbPrefix.SelectedIndex = 1) Or (cmbPrefix.SelectedIndex = 4) Then
            cmbGender.SelectedIndex = 2
        ElseIf (cmbPrefix.SelectedIndex = 0) Then
            cmbGender.SelectedIndex = 1
        End If
    End Sub

    Private Sub lstWorkType_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstWorkType.Enter
        lstWorkType.SelectedIndex = 0
    End Sub

    Private Sub viewEducation_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewEducation.DoubleClick
        ' EditOpen holds the hit-test result from the grid's last MouseUp. A double-click on a
        ' header or empty space therefore does nothing.
        If EditOpen = False Then Exit Sub
        ' cmdEduUpdate is passed as the sender, so cmdEduAdd_Click runs with the update button as
        ' its source.
        Me.cmdEduAdd_Click(cmdEduUpdate, Nothing)
    End Sub

    Private Sub viewExperience_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewExperience.DoubleClick
        If EditOpen = False Then Exit Sub
        Me.cmdExpAdd_Click(cmdExpUpdate, Nothing)
    End Sub

    Private Sub txtFName_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFName.Enter
        ' The bracketed text acts as a placeholder. It is cleared on entry and put back by the
        ' Leave handler when the field is left empty.
        If Trim(txtFName.Text) = "[ First Name ]" Then
            txtFName.Text = ""
        End If
    End Sub

    Private Sub txtLName_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLName.Enter
        If Trim(txtLName.Text) = "[ Last Name ]" Then
            txtLName.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The check runs only when both names are real values (not blank and not the placeholders,
    ''' compared case-insensitively) and the email is filled in. Otherwise the function falls
    ''' through and returns False.
    ''' </summary>
    Private Function CandidateExist() As Boolean
        Dim dummy As String
        If Trim(txtFName.Text) <> "" And Trim(txtFName.Text).ToUpper <> "[ FIRST NAME ]" And Trim(txtLName.Text) <> "" And Trim(txtLName.Text).ToUpper <> "[ LAST NAME ]" _
        And Trim(txtEmail.Text) <> "" Then
            Dim SqlStr As String
            ' Names and email are compared in upper case, and the DOB is compared as a yyyy/MM/dd
            ' string. The CntCode <> TCandCode term stops a record that is already being edited
            ' from matching itself.
            SqlStr = "Select CntCode From CANDIDATE Where UPPER(FNAME) = '" & ReplaceStr(txtFName.Text).ToUpper & "' And  UPPER(LNAME) = '" & ReplaceStr(txtLName.Text).ToUpper & "' And UPPER(EMAIL1) = '" & ReplaceStr(txtEmail.Text).ToUpper _
            & "' And  DOB = '" & Format(dtpDOB.EditValue, "yyyy/MM/dd") & "' And CntCode <> " & TCandCode & " "
            ' IIf evaluates both branches, so the scalar query runs twice. A query with no row
            ' yields 0, which CDbl then treats as "no duplicate".
            dummy = IIf(IsNothing(MyCon.ExecuteScalar(SqlStr)) = True, 0, MyCon.ExecuteScalar(SqlStr))
            If CDbl(dummy) <> 0 Then
                ' Yes loads the existing candidate into this form in Edit mode, replacing the
                ' typed data. No closes the form. Both answers return True, so cmdSave_Click skips
                ' saving.
                If MyCon.InformationMessage(Message("A117"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    TCandCode = CDbl(dummy)
                    Mode = "Edit"
                    Me.Parent.Parent.Text = "Edit - Candidate"
                    ShowGeneralInfo(TCandCode)
                    ' The resume path is read right after ShowGeneralInfo fills txtResumePath,
                    ' which keeps the path as it was loaded.
                    EditResumePath = txtResumePath.Text
                    ShowEducationalInfo(TCandCode)
                    ShowExperienceInfo(TCandCode)
                    dtpRegDate.Enabled = False
                    CandidateExist = True
                Else
                    CandidateExist = True
                    Me.ParentForm.Close()
                End If
                txtEmail.Tag = 1
            Else
                CandidateExist = False
            End If
        End If
    End Function

    Private Sub txtExpSal_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExpSal.KeyPress
        ' Only digits, a dot and backspace (code 8) are accepted. A second dot is rejected because
        ' the text already contains one.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or Asc(e.KeyChar) = 8 Then
            ' Numbers and function-key like backspace
            If e.KeyChar = "." And InStr(txtExpSal.Text, ".", CompareMethod.Text) > 0 Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            ' Otherwise: block
            e.Handled = True
        End If
    End Sub

    Private Sub txtSalary_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalary.KeyPress
        ' This uses the same digit, single-dot and backspace filter as the expected salary field.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or Asc(e.KeyChar) = 8 Then
            ' Numbers and function-key like backspace
            If e.KeyChar = "." And InStr(txtSalary.Text, ".", CompareMethod.Text) > 0 Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            ' Otherwise: block
            e.Handled = True
        End If
    End Sub

    Private Sub txtExperience_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExperience.Leave
        ' A single digit after the dot is padded with a zero: "3.5" becomes "3.05". Val then turns
        ' it back into the number shown, so "3.5" ends up displayed as "3.05". Values like "3.12"
        ' or "3." stay as typed. For "1.2.3" only the first two parts are used, which gives
        ' "1.02".
        If InStr(Trim(txtExperience.Text), ".", CompareMethod.Text) <> 0 Then
            Dim splitstring() As String = Split(txtExperience.Text, ".")
            If splitstring(1).Length = 1 Then
                txtExperience.Text = Val(splitstring(0) & ".0" & splitstring(1))
            End If
        End If
    End Sub
#End Region

#Region " Education Info"


    Private Sub viewEducation_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewEducation.MouseUp
        Try
            ' The flag is reset first, so a click that throws or hits outside the rows leaves
            ' double-click editing off.
            EditOpen = False
            Dim hitPoint As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo()

            hitPoint = viewEducation.CalcHitInfo(New System.Drawing.Point(e.X, e.Y))
            ' The hit-test enum is compared by its name. Only a data cell or the row indicator
            ' enables editing on double-click.
            If (hitPoint.HitTest.ToString = "RowCell") Or (hitPoint.HitTest.ToString = "RowIndicator") Then
                EditOpen = True
            Else
                EditOpen = False
            End If

        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region " Experience Info"
    Private Sub viewExperience_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewExperience.MouseUp
        Try
            ' EditOpen is shared with the education grid, so the most recent MouseUp on either
            ' grid decides whether a double-click edits.
            EditOpen = False
            Dim hitPoint As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo()

            hitPoint = viewExperience.CalcHitInfo(New System.Drawing.Point(e.X, e.Y))
            If (hitPoint.HitTest.ToString = "RowCell") Or (hitPoint.HitTest.ToString = "RowIndicator") Then
                EditOpen = True
            Else
                EditOpen = False
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region


    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        ' Tab index 1 moves focus to the education Add button.
        If XtraTabControl1.SelectedTabPageIndex = 1 Then
            cmdEduAdd.Focus()
        End If
    End Sub

    Private Sub txtCity1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity1.KeyPress
        ' Backspace clears both the shown name and the code held in Tag. Any other key opens the
        ' lookup with that character as its start.
        If Asc(e.KeyChar) = 8 Then
            txtCity1.Text = ""
            txtCity1.Tag = 0
        Else
            ' The category code STCT is passed to ShowQuick along with the typed character.
            ShowQuick(Me.ParentForm, txtCity1, Message("City"), "City", "Code", True, "STCT", e.KeyChar, False, 0)
        End If
    End Sub

    Private Sub txtCity1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity1.DoubleClick
        ShowQuick(Me.ParentForm, txtCity1, Message("City"), "City", "Code", True, "STCT", "", False, 0)
    End Sub

    ''' <summary>
    ''' STAT is the same category code that Load uses to pick the default state.
    ''' </summary>
    Private Sub txtState_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtState.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtState.Text = ""
            txtState.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtState, Message("State"), "State/County", "Code", True, "STAT", e.KeyChar, False, 0)
        End If
    End Sub

    Private Sub txtState_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.DoubleClick
        ShowQuick(Me.ParentForm, txtState, Message("State"), "State/County", "Code", True, "STAT", "", False, 0)

    End Sub

    ''' <summary>
    ''' COUN matches the category Load uses to pick the default country.
    ''' </summary>
    Private Sub txtCountry1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCountry1.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtCountry1.Text = ""
            txtCountry1.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtCountry1, Message("Country"), "Country", "Code", True, "COUN", e.KeyChar, False, 0)
        End If
    End Sub

    Private Sub txtCountry1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCountry1.DoubleClick
        ShowQuick(Me.ParentForm, txtCountry1, Message("Country"), "Country", "Code", True, "COUN", "", False, 0)
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        ' Index 2 cannot be chosen by hand and is reset to index 1. Setting index 1 raises this
        ' event again, but it passes through unchanged, so there is no loop.
        If cmbStatus.SelectedIndex = 2 Then
            MyCon.InformationMessage("Cannot change to Selected.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            cmbStatus.SelectedIndex = 1
        End If
    End Sub

    Private Sub txtEmail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.Leave
        ' Leaving the email field can switch the form to edit mode or close it, because of
        ' CandidateExist.
        CandidateExist()
    End Sub

    Private Sub txtEmail_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmail.Validating

    End Sub

    Private Sub txtFName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFName.Leave
        ' The placeholder is restored before the check runs, and CandidateExist skips placeholder
        ' names.
        If Trim(txtFName.Text) = "" Then
            txtFName.Text = "[ First Name ]"
        End If
        CandidateExist()
    End Sub

    Private Sub txtFName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFName.Validating

    End Sub

    Private Sub txtLName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLName.Leave
        ' This mirrors the first-name handling: restore the placeholder, then run the duplicate
        ' check.
        If Trim(txtLName.Text) = "" Then
            txtLName.Text = "[ Last Name ]"
        End If
        CandidateExist()
    End Sub


    Private Sub txtLName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLName.Validating

    End Sub

    Private Sub dtpDOB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDOB.Leave
        ' A change to the DOB also re-runs the duplicate check, because the DOB is part of the
        ' match.
        CandidateExist()
    End Sub

    Private Sub txtPoslvl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPoslvl.KeyPress
        ' Backspace clears the position level and resets its Tag code to 0. Other keys open the
        ' POSL lookup.
        If Asc(e.KeyChar) = 8 Then
            txtPoslvl.Text = ""
            txtPoslvl.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtPoslvl, Message("Position"), "Position Level", "Code", True, "POSL", e.KeyChar, False, 0)
        End If

    End Sub

    Private Sub txtPoslvl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPoslvl.DoubleClick
        ShowQuick(Me.ParentForm, txtPoslvl, Message("Position"), "Position Level", "Code", True, "POSL", "", False, 0)
    End Sub

    Private Sub txtExperience_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExperience.EditValueChanged

    End Sub
End Class
