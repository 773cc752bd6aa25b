' Lets the user move text from a resume shown in the rich text box txtres into the rows of the
' vertical grid VGrid. Text moves by dragging a selection, by pressing Insert, or by menu items
' that each fill one fixed row. The mouse handlers share the blnmove flag: mouse-down over a
' selection arms it, the next mouse-move starts a copy drag and clears it, and mouse-up clears it
' if no move came. Form load and Browse each pass a file to FillMultipleRtf, grow Myarr, call
' WriteExtractedval and then load RTFResumePath & CurPos & ".rtf" into txtres.
Imports System.IO

Partial Public Class ImportResume
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub txtres_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtres.MouseDown
        ' The drag is armed only if text was already selected when the button went down, so a
        ' plain click does not start a drag.
        If txtres.SelectedText.Length > 0 Then
            blnmove = True
        End If
    End Sub

    Private Sub txtres_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtres.MouseMove
        If blnmove Then
            Dim dataobj As New DataObject
            ' Tabs are removed from the dragged text, and only a Copy effect is offered, so the
            ' resume text itself is never moved.
            dataobj.SetData(DataFormats.Text, CStr(txtres.SelectedText.Replace(vbTab, "")))
            ' DoDragDrop returns only when the drag ends, and blnmove is cleared afterwards so the
            ' next mouse-move does not start a second drag.
            txtres.DoDragDrop(dataobj, DragDropEffects.Copy)
            blnmove = False
        End If
    End Sub

    Private Sub txtres_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtres.MouseUp
        ' Disarms the drag when the button is released without any movement.
        blnmove = False
    End Sub

    ''' <summary>
    ''' The Insert key puts the selected text into the focused row, as the Insert item does (Ctrl+Insert
    ''' is that item's own shortcut and is left to it).
    ''' </summary>
    Private Sub txtres_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtres.KeyUp
        ' With an empty selection nothing runs, so pressing Insert never blanks the focused row.
        If e.KeyCode = Keys.Insert AndAlso Not e.Control AndAlso txtres.SelectedText.Length > 0 Then
            ' Nothing is passed for both arguments because miInsert_ItemClick reads neither of
            ' them.
            miInsert_ItemClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub VGrid_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles VGrid.DragEnter
        ' Every drag is accepted here whatever its format; VGrid_DragDrop then reads only the Text
        ' format.
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub VGrid_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles VGrid.DragDrop
        Try
            Dim myInfo As New DevExpress.XtraVerticalGrid.VGridHitInfo
            ' DragEventArgs gives screen coordinates, so they are converted to grid client
            ' coordinates before the hit test.
            myInfo = VGrid.CalcHitInfo(VGrid.PointToClient(New Point(e.X, e.Y)))
            ' Only a drop that lands on a value cell changes anything; drops on headers or empty
            ' space do nothing.
            If myInfo.HitInfoType = DevExpress.XtraVerticalGrid.HitInfoTypeEnum.ValueCell Then
                ' Row names are compared in lower case here. Example: Skills holds "Java" and
                ' "SQL" is dropped, so the row becomes "Java, SQL".
                If myInfo.Row.Name.ToLower() = "skills" Then
                    If myInfo.Row.Properties.Value <> "" Then
                        myInfo.Row.Properties.Value = myInfo.Row.Properties.Value & ", " & e.Data.GetData(DataFormats.Text).ToString()
                    Else
                        myInfo.Row.Properties.Value = e.Data.GetData(DataFormats.Text).ToString
                    End If
                ElseIf myInfo.Row.Name.ToLower() = "prefix" Or myInfo.Row.Name.ToLower() = "gender" Or myInfo.Row.Name.ToLower() = "maritalstatus" Or myInfo.Row.Name.ToLower() = "dob" Or myInfo.Row.Name.ToLower() = "totexp" Or myInfo.Row.Name.ToLower() = "jobtype" Then
                    Exit Sub
                Else
                    ' Any other row is overwritten with the dropped text. If the text cannot be
                    ' read, the exception is caught by the empty Catch and the drop has no effect.
                    myInfo.Row.Properties.Value = e.Data.GetData(DataFormats.Text).ToString
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub miInsert_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miInsert.ItemClick
        ' Row names are compared with exact case here, unlike the drop handler, and the selection
        ' is used without trimming or tab removal. The same six rows are left untouched.
        If VGrid.FocusedRow.Name = "Prefix" Or VGrid.FocusedRow.Name = "DOB" Or VGrid.FocusedRow.Name = "Gender" Or VGrid.FocusedRow.Name = "maritalStatus" Or VGrid.FocusedRow.Name = "TotExp" Or VGrid.FocusedRow.Name = "Jobtype" Then
            Exit Sub
        ElseIf VGrid.FocusedRow.Name = "Skills" Then
            If VGrid.FocusedRow.Properties.Value = "" Then
                VGrid.FocusedRow.Properties.Value = txtres.SelectedText
            Else
                ' Skills is joined with a bare comma here, so "Java" plus "SQL" gives "Java,SQL",
                ' while drops and miSkill add ", ".
                VGrid.FocusedRow.Properties.Value = VGrid.FocusedRow.Properties.Value & "," & txtres.SelectedText
            End If
        Else
            ' Every other focused row has its value replaced outright.
            VGrid.FocusedRow.Properties.Value = txtres.SelectedText
        End If
    End Sub

    Private Sub miFName_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miFName.ItemClick
        FirstName.Properties.Value = CStr(txtres.SelectedText.Replace(vbTab, ""))
        ' A second pass over the stored value swaps character code 146 for a straight apostrophe.
        FirstName.Properties.Value = FirstName.Properties.Value.ToString.Replace(Chr(146), "'")
    End Sub

    Private Sub miLname_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miLname.ItemClick
        LastName.Properties.Value = CStr(txtres.SelectedText.Replace(vbTab, ""))
        LastName.Properties.Value = LastName.Properties.Value.ToString.Replace(Chr(146), "'")
    End Sub

    Private Sub miName_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miName.ItemClick
        If txtres.SelectedText.Length > 0 Then
            Dim arr() As String
            ' The selection is split on single spaces. Example: "John Smith" gives first name
            ' "John" and last name "Smith".
            arr = txtres.SelectedText.Split(" "c)
            If arr.Length = 0 Then
                FirstName.Properties.Value = ""
                LastName.Properties.Value = ""
            ElseIf arr.Length = 1 Then
                FirstName.Properties.Value = ReplaceJunk(arr(0))
                LastName.Properties.Value = ""
            ElseIf arr.Length = 2 Then
                FirstName.Properties.Value = ReplaceJunk(arr(0))
                LastName.Properties.Value = ReplaceJunk(arr(1))
            Else
                FirstName.Properties.Value = ReplaceJunk(arr(0))
                ' Only the first three words are used. Example: "Mary Ann Lee Jones" gives first
                ' name "Mary" and last name "Ann Lee", and "Jones" is dropped.
                LastName.Properties.Value = ReplaceJunk(arr(1)) & " " & ReplaceJunk(arr(2))
            End If
            arr = Nothing
        End If
    End Sub

    Private Sub miAdd1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miAdd1.ItemClick
        ' The address and location items trim the selection and also strip tabs; the email and
        ' phone items below only trim.
        Add1.Properties.Value = CStr(txtres.SelectedText.Trim.Replace(vbTab, ""))
    End Sub

    Private Sub miAdd2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miAdd2.ItemClick
        Add2.Properties.Value = CStr(txtres.SelectedText.Trim.Replace(vbTab, ""))
    End Sub

    Private Sub miAdd3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miAdd3.ItemClick
        Add3.Properties.Value = CStr(txtres.SelectedText.Trim.Replace(vbTab, ""))
    End Sub

    Private Sub miCity_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miCity.ItemClick
        City.Properties.Value = CStr(txtres.SelectedText.Trim.Replace(vbTab, ""))
    End Sub

    Private Sub miState_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miState.ItemClick
        State.Properties.Value = CStr(txtres.SelectedText.Trim.Replace(vbTab, ""))
    End Sub

    Private Sub micountry_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles micountry.ItemClick
        Country.Properties.Value = CStr(txtres.SelectedText.Trim.Replace(vbTab, ""))
    End Sub

    Private Sub miZipcode_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miZipcode.ItemClick
        Zip.Properties.Value = CStr(txtres.SelectedText.Trim.Replace(vbTab, ""))
    End Sub

    Private Sub miEmail_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miEmail.ItemClick
        Email.Properties.Value = CStr(txtres.SelectedText.Trim)
    End Sub

    Private Sub miHome_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miHome.ItemClick
        Hphone.Properties.Value = CStr(txtres.SelectedText.Trim)
    End Sub

    Private Sub miOffice_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miOffice.ItemClick
        OPhone.Properties.Value = CStr(txtres.SelectedText.Trim)
    End Sub

    Private Sub miMob_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miMob.ItemClick
        Mobile.Properties.Value = CStr(txtres.SelectedText.Trim)
    End Sub

    Private Sub miSkill_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miSkill.ItemClick
        ' Skill text is appended after ", " when the row already has a value, and fills the row
        ' otherwise.
        If Skills.Properties.Value <> "" Then
            Skills.Properties.Value = Skills.Properties.Value & ", " & txtres.SelectedText.Trim
        Else
            Skills.Properties.Value = txtres.SelectedText.Trim
        End If
    End Sub

    Private Sub ImportResume_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Display format, edit format and mask all use DateFormat, so a date is shown in the same
        ' pattern it is typed in.
        rpDOB.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        rpDOB.DisplayFormat.FormatString = DateFormat
        rpDOB.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        rpDOB.EditFormat.FormatString = DateFormat
        rpDOB.Mask.EditMask = DateFormat
        rpDOB.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime

        ' Each list is filled from miscmst rows of one category code whose flag is 1.
        FillKeyWordList(SkillKeywords, "select name from miscmst where catcode='SKIL' and flag=1 and skillcatid=1")
        FillGridCombo(rpCity, "select name from miscmst where catcode='STCT' and flag=1")
        FillGridCombo(rpState, "select name from miscmst where catcode='STAT' and flag=1")
        FillGridCombo(rpCountry, "select name from miscmst where catcode='COUN' and flag=1")
        FillGridCombo(rpPoslvl, "select name from miscmst where catcode='POSL' and flag=1") 'Position Level

        DefaultValue()
        ' RTFResumePath is set before DelTemp runs and before any RTF file is loaded from that
        ' folder.
        RTFResumePath = Path.GetTempPath & "ERIR\"
        DelTemp()
        lblSave.Text = ""

        ' A non-empty resumepath1 means a resume was supplied before the form opened.
        ' ResumeImported starts at 1 and rises to 2 after a successful conversion, so Myarr is
        ' sized with a second dimension of 0 to 1.
        If resumepath1 <> "" Then
            ResumeImported = 1
            Dim flag As Boolean = False

            eprogress.EditValue = 0
            eprogress.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            statReady.Caption = "Ready..."
            statPage.Caption = ""
            statCount.Caption = "1 resume(s) Imported"
            If FillMultipleRtf(resumepath1, 1) Then
                flag = True

                CurPos = 1

                ResumeImported = ResumeImported + 1
                ' ReDim Preserve can resize only the last dimension, so the first dimension stays
                ' at 0 to 22 and values already written are kept.
                ReDim Preserve Myarr(22, ResumeImported - 1)
                WriteExtractedval("N") 'write from single file
            Else
                MyCon.InformationMessage(Message("A166"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            End If

            ' The bar advances 25 for the one file, whether or not its conversion succeeded.
            eprogress.EditValue = eprogress.EditValue + 25
            eprogress.Refresh()
            System.Windows.Forms.Application.DoEvents()

            If flag Then
                CurPos = 1
                txtres.LoadFile(RTFResumePath & CurPos & ".rtf")
                lblSave.Text = ""
                cmdSave.Enabled = True
            End If
        Else
            statCount.Caption = ""
            statPage.Caption = ""
            eprogress.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If

        ' The bar is attached to ProgressBar1 and given a maximum of 275 only after the load-time
        ' import has finished.
        eprogress.Edit = ProgressBar1
        ProgressBar1.Properties.Maximum = 275

        optimizeMemory()
    End Sub

    Private Sub miBrowse_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miBrowse.ItemClick
        Dim opdlg As New OpenFileDialog
        Try
            opdlg.Filter = "Word Document(*.doc,*.docx)|*.doc;*.docx"
            opdlg.Multiselect = False
            If opdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' DelTemp and DefaultValue run before the file checks below, so a file that is
                ' then rejected still clears the previous import.
                DelTemp()
                ResumeImported = 0
                DefaultValue()

                Dim fsize As FileInfo
                fsize = New FileInfo(opdlg.FileName)
                ' Files of 276480 bytes or more are refused before any conversion starts.
                If fsize.Length >= 276480 Then
                    MyCon.InformationMessage(Message("A164"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End If

                ' The extension is checked again without regard to case, even though the dialog
                ' filter already limits the choice.
                If System.IO.Path.GetExtension(opdlg.FileName).ToUpper <> ".DOC" And System.IO.Path.GetExtension(opdlg.FileName).ToUpper <> ".DOCX" Then
                    MyCon.InformationMessage(Message("A205"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End If

                ' A full path longer than 255 characters is refused.
                If opdlg.FileName.Length > 255 Then
                    MyCon.InformationMessage(Message("A206"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End If
                ' The main form and both import items stay disabled during conversion; the Catch
                ' block enables them again if an error occurs.
                Mainfrm.Enabled = False
                miBrowse.Enabled = False
                miScan.Enabled = False
                Dim ipath As String = opdlg.FileName
                Dim flag As Boolean = False
                Dim k As Short

                statReady.Caption = "Converting..."
                eprogress.EditValue = 0
                eprogress.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                ' Multiselect is off, so FileNames has a single entry: the maximum is 25 and the
                ' loop runs once with k = 0.
                ProgressBar1.Maximum = opdlg.FileNames.Length * 25

                statCount.Caption = ""
                statPage.Caption = ""

                For k = 0 To opdlg.FileNames.Length - 1
                    ipath = opdlg.FileNames(k)
                    ' The position k + 1 is passed with the path, and the same number later names
                    ' the RTF file that is loaded.
                    If FillMultipleRtf(ipath, k + 1) Then
                        flag = True

                        CurPos = k + 1

                        ' ResumeImported was reset to 0, so one successful file gives 1 and a
                        ' Myarr second dimension of 0 to 0.
                        ResumeImported = ResumeImported + 1
                        ReDim Preserve Myarr(22, ResumeImported - 1)
                        WriteExtractedval("N") 'write from single file
                    Else
                        MyCon.InformationMessage(Message("A166"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    End If

                    eprogress.EditValue = eprogress.EditValue + 25
                    eprogress.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                Next

                If flag Then
                    CurPos = 1
                    ' The first converted resume is always the one displayed, whatever file was
                    ' converted last.
                    txtres.LoadFile(RTFResumePath & CurPos & ".rtf")
                    lblSave.Text = ""
                    cmdSave.Enabled = True

                    CurPos = 1
                    statCount.Caption = " " & ResumeImported & " resume(s) Imported"
                End If

                opdlg.Dispose()

                Mainfrm.Enabled = True
                miBrowse.Enabled = True
                miScan.Enabled = True
            Else
                opdlg.Dispose()
            End If
        Catch ex As Exception
            Mainfrm.Enabled = True
            miBrowse.Enabled = True
            miScan.Enabled = True
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        Finally
            ' Finally also runs on the early Exit Sub paths above, so the progress bar and status
            ' text are reset on every outcome.
            eprogress.EditValue = 0
            eprogress.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            statReady.Caption = "Ready..."
            opdlg.Dispose()
            optimizeMemory()
        End Try
    End Sub

End Class
