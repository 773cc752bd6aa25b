' Hosts the education and experience editing for a candidate in two DevExpress grids, opening a
' modal entry dialog to add or change one row at a time. Both click handlers serve a pair of
' buttons each, so the Add or Update path is picked from the active control's name rather than
' from the sender. EduExpHashTable is the shared hand-off between this control and the entry
' dialogs. On Update it is cleared and filled from the focused grid row before the dialog opens,
' and after the dialog closes a non-empty table is copied back into the grid cell by cell under
' fixed key-to-column pairs. GridPropery holds a fixed set of grid view options.
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class frmCandidate
    Inherits DevExpress.XtraEditors.XtraUserControl
#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' Locks the view down to sorting only: column moving, filtering and grouping are turned off.
    ''' The focused-cell highlight, detail buttons, filter panel, group panel and row indicator are
    ''' hidden, so a row is shown as a plain selectable line.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = True

        GView.OptionsSelection.EnableAppearanceFocusedCell = False
        GView.OptionsView.ShowDetailButtons = False
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False
    End Sub
    ''' <summary>
    ''' Both education buttons land here. The branch compares the active control's name with
    ''' "cmdEduAdd" in upper case, so any other focused control, including cmdEduUpdate, takes the
    ''' edit path.
    ''' </summary>
    Private Sub cmdEduAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEduUpdate.Click, cmdEduAdd.Click
        Dim iAddRowItem As Integer

        ' ToUpper on both sides makes the name match case-insensitive, for example "CMDEDUADD" =
        ' "CMDEDUADD".
        If Me.ActiveControl.Name.ToUpper = "cmdEduAdd".ToUpper Then
            Try
                ' The wait window is shown while the dialog and its entry control are built, and
                ' hidden just before ShowDialog. ShowDialog blocks until the user closes the
                ' dialog, so hiding it afterwards would leave the wait window up the whole time.
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
                Dim frm As FrmDialogForm
                Dim Strtext As String

                frm = New FrmDialogForm
                frm.Text = "New - Education Entry"
                Dim pEduForm As New frmEducationEntry("New")


                frm.MainPnl.Controls.Add(pEduForm)
                ' The dialog is sized to the entry control plus a 5-pixel margin each way. Dock
                ' Fill then stretches the control to the panel.
                frm.Width = pEduForm.Width + 5
                frm.Height = pEduForm.Height + 5

                pEduForm.Dock = DockStyle.Fill

                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                frm.ShowDialog(Mainfrm)
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here once control returns.
                frm.Dispose()

                ' A non-empty table after the dialog is taken as entered data. AddNewRow focuses
                ' the new row, so FocusedRowHandle read next is that row's handle.
                If Not EduExpHashTable.Count = 0 Then
                    viewEducation.AddNewRow()
                    iAddRowItem = viewEducation.FocusedRowHandle

                    ' Grid field names are written as upper-case strings, for example
                    ' "Degr".ToUpper gives "DEGR". Each *Val key fills a display column and each
                    ' *Code key fills the paired code column, for example QuaVal to DEGR and
                    ' QuaCode to DEGREE.
                    viewEducation.SetRowCellValue(iAddRowItem, "Degr".ToUpper, EduExpHashTable.Item("QuaVal"))
                    viewEducation.SetRowCellValue(iAddRowItem, "DEGREE".ToUpper, EduExpHashTable.Item("QuaCode"))
                    viewEducation.SetRowCellValue(iAddRowItem, "CourseType".ToUpper, EduExpHashTable.Item("CourseType"))
                    viewEducation.SetRowCellValue(iAddRowItem, "MajSub".ToUpper, EduExpHashTable.Item("MajSubVal"))
                    viewEducation.SetRowCellValue(iAddRowItem, "MajorSub".ToUpper, EduExpHashTable.Item("MajSubCode"))
                    viewEducation.SetRowCellValue(iAddRowItem, "Inst".ToUpper, EduExpHashTable.Item("InstVal"))
                    viewEducation.SetRowCellValue(iAddRowItem, "Institute".ToUpper, EduExpHashTable.Item("InstCode"))

                    viewEducation.SetRowCellValue(iAddRowItem, "PassMon".ToUpper, EduExpHashTable.Item("YearPass"))
                    viewEducation.SetRowCellValue(iAddRowItem, "MarksObt".ToUpper, EduExpHashTable.Item("GradePer"))

                    viewEducation.SetRowCellValue(iAddRowItem, "SKILL".ToUpper, EduExpHashTable.Item("Skills"))
                    viewEducation.SetRowCellValue(iAddRowItem, "Achievements".ToUpper, EduExpHashTable.Item("Achiev"))


                End If

            Catch ex As Exception
                ' Any exception on the add path is reported in a message box and the grid is still
                ' refreshed below.
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        Else
            Try
                ' Or evaluates all three tests. The method leaves when the grid is empty, when the
                ' focused row is the filter row, or when nothing is selected. Return exits the
                ' whole Sub, so the refresh at the end is skipped.
                If viewEducation.RowCount = 0 Or viewEducation.IsFilterRow(viewEducation.FocusedRowHandle) = True Or viewEducation.SelectedRowsCount = 0 Then Return
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
                Dim Strtext As String
                Dim pEduForm As frmEducationEntry
                Dim frm As FrmDialogForm
                ' The focused handle is captured before the dialog opens, and the write-back after
                ' the dialog uses this stored handle.
                iAddRowItem = viewEducation.FocusedRowHandle
                ' Hashtable.Add throws on a duplicate key, so the table is emptied before the
                ' row's values are added under the keys the dialog works with.
                EduExpHashTable.Clear()

                ' Each Add mirrors one SetRowCellValue in the write-back below under the same key
                ' and column, for example "Degr" into "QuaVal" and back.
                EduExpHashTable.Add("QuaVal", viewEducation.GetRowCellValue(iAddRowItem, "Degr".ToUpper))
                EduExpHashTable.Add("QuaCode", viewEducation.GetRowCellValue(iAddRowItem, "DEGREE".ToUpper))
                EduExpHashTable.Add("CourseType", viewEducation.GetRowCellValue(iAddRowItem, "CourseType".ToUpper))
                EduExpHashTable.Add("MajSubVal", viewEducation.GetRowCellValue(iAddRowItem, "MajSub".ToUpper))
                EduExpHashTable.Add("MajSubCode", viewEducation.GetRowCellValue(iAddRowItem, "MajorSub".ToUpper))
                EduExpHashTable.Add("InstVal", viewEducation.GetRowCellValue(iAddRowItem, "Inst".ToUpper))
                EduExpHashTable.Add("InstCode", viewEducation.GetRowCellValue(iAddRowItem, "Institute".ToUpper))

                EduExpHashTable.Add("YearPass", viewEducation.GetRowCellValue(iAddRowItem, "PassMon".ToUpper))
                EduExpHashTable.Add("GradePer", viewEducation.GetRowCellValue(iAddRowItem, "MarksObt".ToUpper))
                EduExpHashTable.Add("Skills", viewEducation.GetRowCellValue(iAddRowItem, "SKILL".ToUpper))
                EduExpHashTable.Add("Achiev", viewEducation.GetRowCellValue(iAddRowItem, "Achievements".ToUpper))

                frm = New FrmDialogForm()
                frm.Text = "Edit - Education Entry"


                ' The "Edit" argument is the only difference from the add path's "New" entry
                ' control.
                pEduForm = New frmEducationEntry("Edit")
                frm.MainPnl.Controls.Add(pEduForm)

                frm.Width = pEduForm.Width + 5
                frm.Height = pEduForm.Height + 5
                pEduForm.Dock = DockStyle.Fill

                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                frm.ShowDialog(Mainfrm)
                frm.Dispose()
                ' Values are written back into the same row instead of a new one, so the edit
                ' replaces the row's cells in place.
                If Not EduExpHashTable.Count = 0 Then

                    viewEducation.SetRowCellValue(iAddRowItem, "Degr".ToUpper, EduExpHashTable.Item("QuaVal"))
                    viewEducation.SetRowCellValue(iAddRowItem, "DEGREE".ToUpper, EduExpHashTable.Item("QuaCode"))
                    viewEducation.SetRowCellValue(iAddRowItem, "CourseType".ToUpper, EduExpHashTable.Item("CourseType"))
                    viewEducation.SetRowCellValue(iAddRowItem, "MajSub".ToUpper, EduExpHashTable.Item("MajSubVal"))
                    viewEducation.SetRowCellValue(iAddRowItem, "MajorSub".ToUpper, EduExpHashTable.Item("MajSubCode"))
                    viewEducation.SetRowCellValue(iAddRowItem, "Inst".ToUpper, EduExpHashTable.Item("InstVal"))
                    viewEducation.SetRowCellValue(iAddRowItem, "Institute".ToUpper, EduExpHashTable.Item("InstCode"))

                    viewEducation.SetRowCellValue(iAddRowItem, "PassMon".ToUpper, EduExpHashTable.Item("YearPass"))
                    viewEducation.SetRowCellValue(iAddRowItem, "MarksObt".ToUpper, EduExpHashTable.Item("GradePer"))
                    viewEducation.SetRowCellValue(iAddRowItem, "SKILL".ToUpper, EduExpHashTable.Item("Skills"))
                    viewEducation.SetRowCellValue(iAddRowItem, "Achievements".ToUpper, EduExpHashTable.Item("Achiev"))
                End If

            Catch ex As Exception
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        End If
        ' Runs after either path, including after a caught exception. It redraws the grid,
        ' re-reads the view's data and returns focus to the education view.
        grdEducation.Refresh()
        viewEducation.RefreshData()
        viewEducation.Focus()
    End Sub
    ''' <summary>
    ''' The experience counterpart of the education handler: it has the same active-control test,
    ''' the same dialog sizing and the same table hand-off, with experience keys and columns.
    ''' </summary>
    Private Sub cmdExpAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpAdd.Click, cmdExpUpdate.Click
        Dim iAddRowItem, iFocusRowItem As Integer
        Dim pExpForm As frmExperienceEntry
        Dim frm As FrmDialogForm
        If Me.ActiveControl.Name.ToUpper = "cmdExpAdd".ToUpper Then
            Try
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
                Dim Strtext As String
                frm = New FrmDialogForm
                frm.Text = "New - Experience Entry"
                Dim pSkillForm As New frmExperienceEntry("New")
                frm.MainPnl.Controls.Add(pSkillForm)
                frm.Width = pSkillForm.Width + 5
                frm.Height = pSkillForm.Height + 5
                pSkillForm.Dock = DockStyle.Fill


                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                frm.ShowDialog(Mainfrm)
                frm.Dispose()
                If Not EduExpHashTable.Count = 0 Then

                    ' A new row is added only when the table holds values after the dialog. Its
                    ' handle is then taken from the focus, which AddNewRow moves to that row.
                    viewExperience.AddNewRow()
                    iAddRowItem = viewExperience.FocusedRowHandle

                    viewExperience.SetRowCellValue(iAddRowItem, "EMPNAME".ToUpper, EduExpHashTable.Item("Company"))
                    viewExperience.SetRowCellValue(iAddRowItem, "POSITIN".ToUpper, EduExpHashTable.Item("Position"))
                    viewExperience.SetRowCellValue(iAddRowItem, "LOCATION".ToUpper, EduExpHashTable.Item("LocVal"))

                    ' A missing JoinDT key reads as Nothing from the Hashtable, and a stored
                    ' DBNull stays DBNull. Either case writes DBNull.Value into EXPSTDT, and any
                    ' other value is written as it is. IIf evaluates both branches, but they are
                    ' only plain reads here.
                    viewExperience.SetRowCellValue(iAddRowItem, "EXPSTDT".ToUpper, IIf(IsNothing(EduExpHashTable.Item("JoinDT")) Or IsDBNull(EduExpHashTable.Item("JoinDT")), DBNull.Value, EduExpHashTable.Item("JoinDT")))
                    viewExperience.SetRowCellValue(iAddRowItem, "EXPENDDT".ToUpper, EduExpHashTable.Item("LeaveDT"))
                    viewExperience.SetRowCellValue(iAddRowItem, "MAJORACHIEV".ToUpper, EduExpHashTable.Item("Achiev"))
                    ' The industry pair follows the code/value split: IndTypeCode goes to INDTYPE
                    ' and IndTypeVal goes to INDU.
                    viewExperience.SetRowCellValue(iAddRowItem, "INDTYPE".ToUpper, EduExpHashTable.Item("IndTypeCode"))
                    viewExperience.SetRowCellValue(iAddRowItem, "Indu".ToUpper, EduExpHashTable.Item("IndTypeVal"))

                    viewExperience.SetRowCellValue(iAddRowItem, "EXPAREA".ToUpper, EduExpHashTable.Item("ExpAreaVal"))

                End If
            Catch ex As Exception
                ' Errors on the experience add path are shown in a message box, and the grid
                ' refresh below still runs.
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        Else

            Try
                ' Same guard as for education: an empty grid, the filter row or no selection ends
                ' the handler, and the final refresh does not run.
                If viewExperience.RowCount = 0 Or viewExperience.IsFilterRow(viewExperience.FocusedRowHandle) = True Or viewExperience.SelectedRowsCount = 0 Then Return
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
                iAddRowItem = viewExperience.FocusedRowHandle
                ' The table is cleared first so that the Add calls below do not clash with keys
                ' left from an earlier education or experience entry.
                EduExpHashTable.Clear()

                EduExpHashTable.Add("Company", viewExperience.GetRowCellValue(iAddRowItem, "EMPNAME".ToUpper))
                EduExpHashTable.Add("Position", viewExperience.GetRowCellValue(iAddRowItem, "POSITIN".ToUpper))
                EduExpHashTable.Add("LocVal", viewExperience.GetRowCellValue(iAddRowItem, "LOCATION".ToUpper))
                ' The start date is copied raw, including DBNull. The write-back turns a missing
                ' or DBNull JoinDT into DBNull.Value.
                EduExpHashTable.Add("JoinDT", viewExperience.GetRowCellValue(iAddRowItem, "EXPSTDT".ToUpper))
                EduExpHashTable.Add("LeaveDT", viewExperience.GetRowCellValue(iAddRowItem, "EXPENDDT".ToUpper))
                EduExpHashTable.Add("Achiev", viewExperience.GetRowCellValue(iAddRowItem, "MAJORACHIEV".ToUpper))

                EduExpHashTable.Add("IndTypeCode", viewExperience.GetRowCellValue(iAddRowItem, "INDTYPE".ToUpper))
                EduExpHashTable.Add("IndTypeVal", viewExperience.GetRowCellValue(iAddRowItem, "Indu".ToUpper))

                EduExpHashTable.Add("ExpAreaVal", viewExperience.GetRowCellValue(iAddRowItem, "EXPAREA".ToUpper))

                frm = New FrmDialogForm()
                frm.Text = "Edit - Experience Entry"

                ' "Edit" tells the entry control that it is changing an existing row, where the
                ' add path passes "New".
                pExpForm = New frmExperienceEntry("Edit")
                frm.MainPnl.Controls.Add(pExpForm)
                frm.Width = pExpForm.Width + 5
                frm.Height = pExpForm.Height + 5
                pExpForm.Dock = DockStyle.Fill

                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")

                frm.ShowDialog(Mainfrm)
                frm.Dispose()
                ' A non-empty table after the dialog is written over the row captured before it
                ' opened, using the same key-to-column pairs as the add path.
                If Not EduExpHashTable.Count = 0 Then

                    viewExperience.SetRowCellValue(iAddRowItem, "EMPNAME".ToUpper, EduExpHashTable.Item("Company"))
                    viewExperience.SetRowCellValue(iAddRowItem, "POSITIN".ToUpper, EduExpHashTable.Item("Position"))
                    viewExperience.SetRowCellValue(iAddRowItem, "LOCATION".ToUpper, EduExpHashTable.Item("LocVal"))

                    ' This is the same Nothing/DBNull handling for JoinDT as on the add path, so
                    ' EXPSTDT gets DBNull.Value when the start date is missing.
                    viewExperience.SetRowCellValue(iAddRowItem, "EXPSTDT".ToUpper, IIf(IsNothing(EduExpHashTable.Item("JoinDT")) Or IsDBNull(EduExpHashTable.Item("JoinDT")), DBNull.Value, EduExpHashTable.Item("JoinDT")))
                    viewExperience.SetRowCellValue(iAddRowItem, "EXPENDDT".ToUpper, EduExpHashTable.Item("LeaveDT"))
                    viewExperience.SetRowCellValue(iAddRowItem, "MAJORACHIEV".ToUpper, EduExpHashTable.Item("Achiev"))

                    viewExperience.SetRowCellValue(iAddRowItem, "INDTYPE".ToUpper, EduExpHashTable.Item("IndTypeCode"))
                    viewExperience.SetRowCellValue(iAddRowItem, "Indu".ToUpper, EduExpHashTable.Item("IndTypeVal"))

                    viewExperience.SetRowCellValue(iAddRowItem, "EXPAREA".ToUpper, EduExpHashTable.Item("ExpAreaVal"))

                End If

            Catch ex As Exception
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        End If
        ' Redraws the experience grid, reloads its data and refocuses the view after either path,
        ' unless the guard returned early.
        grdExperience.Refresh()
        viewExperience.RefreshData()
        viewExperience.Focus()
    End Sub

End Class
