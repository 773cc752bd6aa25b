' Lets the user add or edit rows in the education and experience grids of a resume-extraction
' control by opening a modal dialog that hosts an entry control. Data moves both ways through the
' shared hashtable EduExpHashTable. For an edit, the focused grid row is copied into it before the
' dialog opens. After the dialog closes, its contents are written back to the grid, to a new row
' or to the same row, but only when the table is not empty. One handler serves both the Add and
' Update buttons of each grid and picks its branch from the name of the active control, while
' GridPropery applies a common set of view options to a grid view.
#Region " Imports "

Imports System
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports Microsoft.VisualBasic

#End Region

Partial Public Class frmExtractResume
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Friend WithEvents Control variables "

#End Region

#Region " GridPropery "

    ''' <summary>
    ''' Fixes a grid view's layout: users may still sort, but cannot move columns, filter or group.
    ''' The focused-cell highlight, detail buttons, filter panel, group panel and row indicator are
    ''' all hidden.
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

#End Region

#Region " Education & Experienced Entry "

    ''' <summary>
    ''' Handles both education buttons. The branch is chosen from Me.ActiveControl, so this relies
    ''' on the clicked button being the active control, and any other name falls into the update
    ''' branch.
    ''' </summary>
    Private Sub cmdEduAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEduUpdate.Click, cmdEduAdd.Click
        ' Both sides are upper-cased, so the test is case-insensitive: "cmdEduAdd" and "CMDEDUADD"
        ' both match.
        If Me.ActiveControl.Name.ToUpper = "cmdEduAdd".ToUpper Then 'Add Education Entry
            Dim rowHandle As Integer = 0
            Try
                ' The wait dialog covers the building of the dialog form and entry control, and is
                ' hidden just before ShowDialog so it does not sit over the modal window.
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
                Dim frm As FrmDialogForm = New FrmDialogForm()
                frm.Text = "New - Education Entry"

                Dim uc As frmEducationEntry = New frmEducationEntry("New")
                frm.MainPnl.Controls.Add(uc)
                ' The form is sized to the entry control plus 5 pixels each way; a 400x300 control
                ' gives a 405x305 form, and docking then makes the control fill the panel.
                frm.Width = uc.Width + 5
                frm.Height = uc.Height + 5
                uc.Dock = DockStyle.Fill

                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                ' ShowDialog blocks until the entry dialog closes; the form is disposed straight
                ' after because it is not reused.
                frm.ShowDialog(Mainfrm)
                frm.Dispose()

                ' A row is added only if the table holds entries once the dialog has closed.
                ' Hashtable keys differ from column names, e.g. "QuaVal" goes to DEGR and
                ' "QuaCode" to DEGREE.
                If EduExpHashTable.Count <> 0 Then

                    ' AddNewRow focuses the new row, which is why FocusedRowHandle is read next to
                    ' get the handle the values are written to.
                    Me.viewEducation.AddNewRow()
                    rowHandle = Me.viewEducation.FocusedRowHandle
                    ' Column names are upper-cased ("Degr" becomes "DEGR"). Display text and code
                    ' columns come in pairs: DEGR/DEGREE, MAJSUB/MAJORSUB and INST/INSTITUTE.
                    Me.viewEducation.SetRowCellValue(rowHandle, "Degr".ToUpper, EduExpHashTable.Item("QuaVal"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "DEGREE".ToUpper, EduExpHashTable.Item("QuaCode"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "CourseType".ToUpper, EduExpHashTable.Item("CourseType"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "MajSub".ToUpper, EduExpHashTable.Item("MajSubVal"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "MajorSub".ToUpper, EduExpHashTable.Item("MajSubCode"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "Inst".ToUpper, EduExpHashTable.Item("InstVal"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "Institute".ToUpper, EduExpHashTable.Item("InstCode"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "PassMon".ToUpper, EduExpHashTable.Item("YearPass"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "MarksObt".ToUpper, EduExpHashTable.Item("GradePer"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "SKILL".ToUpper, EduExpHashTable.Item("Skills"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "Achievements".ToUpper, EduExpHashTable.Item("Achiev"))
                End If
            Catch ex As Exception
                ' Any exception is shown as an error message box; execution then continues to the
                ' grid refresh below the If.
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        Else 'Education Update
            Dim rowHandle As Integer = 0
            Try
                ' Leaves early when the grid is empty, the focused row is the filter row, or
                ' nothing is selected. Or evaluates every operand, and Exit Sub also skips the
                ' refresh and focus at the end of the method.
                If Me.viewEducation.RowCount = 0 Or Me.viewEducation.IsFilterRow(Me.viewEducation.FocusedRowHandle) Or Me.viewEducation.SelectedRowsCount = 0 Then Exit Sub
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
                rowHandle = Me.viewEducation.FocusedRowHandle

                ' The table must be cleared first because Hashtable.Add throws on a duplicate key.
                ' It is then refilled with the same keys the add branch reads, so the entry
                ' control opened in "Edit" mode gets the row's current values.
                EduExpHashTable.Clear()
                EduExpHashTable.Add("QuaVal", Me.viewEducation.GetRowCellValue(rowHandle, "Degr".ToUpper))
                EduExpHashTable.Add("QuaCode", Me.viewEducation.GetRowCellValue(rowHandle, "DEGREE".ToUpper))
                EduExpHashTable.Add("CourseType", Me.viewEducation.GetRowCellValue(rowHandle, "CourseType".ToUpper))
                EduExpHashTable.Add("MajSubVal", Me.viewEducation.GetRowCellValue(rowHandle, "MajSub".ToUpper))

                EduExpHashTable.Add("MajSubCode", Me.viewEducation.GetRowCellValue(rowHandle, "MajorSub".ToUpper))
                EduExpHashTable.Add("InstVal", Me.viewEducation.GetRowCellValue(rowHandle, "Inst".ToUpper))
                EduExpHashTable.Add("InstCode", Me.viewEducation.GetRowCellValue(rowHandle, "Institute".ToUpper))
                EduExpHashTable.Add("YearPass", Me.viewEducation.GetRowCellValue(rowHandle, "PassMon".ToUpper))
                EduExpHashTable.Add("GradePer", Me.viewEducation.GetRowCellValue(rowHandle, "MarksObt".ToUpper))
                EduExpHashTable.Add("Skills", Me.viewEducation.GetRowCellValue(rowHandle, "SKILL".ToUpper))
                EduExpHashTable.Add("Achiev", Me.viewEducation.GetRowCellValue(rowHandle, "Achievements".ToUpper))

                Dim frm As FrmDialogForm = New FrmDialogForm()
                frm.Text = "Edit - Education Entry"

                Dim uc As frmEducationEntry = New frmEducationEntry("Edit")
                frm.MainPnl.Controls.Add(uc)
                frm.Width = uc.Width + 5
                frm.Height = uc.Height + 5
                uc.Dock = DockStyle.Fill

                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                frm.ShowDialog(Mainfrm)
                frm.Dispose()

                ' Values are written back to the rowHandle captured before the dialog opened, so
                ' the edited row itself is updated rather than a new one.
                If EduExpHashTable.Count <> 0 Then
                    Me.viewEducation.SetRowCellValue(rowHandle, "Degr".ToUpper, EduExpHashTable.Item("QuaVal"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "DEGREE".ToUpper, EduExpHashTable.Item("QuaCode"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "CourseType".ToUpper, EduExpHashTable.Item("CourseType"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "MajSub".ToUpper, EduExpHashTable.Item("MajSubVal"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "MajorSub".ToUpper, EduExpHashTable.Item("MajSubCode"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "Inst".ToUpper, EduExpHashTable.Item("InstVal"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "Institute".ToUpper, EduExpHashTable.Item("InstCode"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "PassMon".ToUpper, EduExpHashTable.Item("YearPass"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "MarksObt".ToUpper, EduExpHashTable.Item("GradePer"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "SKILL".ToUpper, EduExpHashTable.Item("Skills"))
                    Me.viewEducation.SetRowCellValue(rowHandle, "Achievements".ToUpper, EduExpHashTable.Item("Achiev"))
                End If
            Catch ex As Exception
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        End If

        ' Runs after either branch, including after a caught exception, so the grid shows the
        ' added or changed row and keeps keyboard focus.
        Me.grdEducation.Refresh()
        Me.viewEducation.RefreshData()
        Me.viewEducation.Focus()
    End Sub

    ''' <summary>
    ''' Same add/update pattern as the education handler, for the experience grid and the cmdExpAdd
    ''' / cmdExpUpdate buttons.
    ''' </summary>
    Private Sub cmdExpAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpAdd.Click, cmdExpUpdate.Click

        If Me.ActiveControl.Name.ToUpper = "cmdExpAdd".ToUpper Then
            Dim rowHandle As Integer = 0
            Try
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")

                Dim frm As FrmDialogForm = New FrmDialogForm()
                frm.Text = "New - Experience Entry"

                Dim uc As frmExperienceEntry = New frmExperienceEntry("New")
                frm.MainPnl.Controls.Add(uc)
                frm.Width = uc.Width + 5
                frm.Height = uc.Height + 5
                uc.Dock = DockStyle.Fill

                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                frm.ShowDialog(Mainfrm)
                frm.Dispose()

                ' The table is read only when it has entries after the dialog closes. Keys map to
                ' columns such as "Company" to EMPNAME, "LocVal" to LOCATION and
                ' "IndTypeCode"/"IndTypeVal" to INDTYPE/INDU.
                If EduExpHashTable.Count <> 0 Then
                    Me.viewExperience.AddNewRow()
                    rowHandle = Me.viewExperience.FocusedRowHandle
                    Me.viewExperience.SetRowCellValue(rowHandle, "EMPNAME".ToUpper, EduExpHashTable.Item("Company"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "POSITIN".ToUpper, EduExpHashTable.Item("Position"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "LOCATION".ToUpper, EduExpHashTable.Item("LocVal"))
                    ' A start date that is Nothing (also what a Hashtable returns for a missing
                    ' key) or DBNull is stored as DBNull.Value. IIf evaluates both branches, which
                    ' is harmless here because neither branch has side effects.
                    Me.viewExperience.SetRowCellValue(rowHandle, "EXPSTDT".ToUpper, IIf(IsNothing(EduExpHashTable.Item("JoinDT")) Or IsDBNull(EduExpHashTable.Item("JoinDT")), DBNull.Value, EduExpHashTable.Item("JoinDT")))
                    Me.viewExperience.SetRowCellValue(rowHandle, "EXPENDDT".ToUpper, EduExpHashTable.Item("LeaveDT"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "MAJORACHIEV".ToUpper, EduExpHashTable.Item("Achiev"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "INDTYPE".ToUpper, EduExpHashTable.Item("IndTypeCode"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "Indu".ToUpper, EduExpHashTable.Item("IndTypeVal"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "EXPAREA".ToUpper, EduExpHashTable.Item("ExpAreaVal"))
                End If
            Catch ex As Exception
                ' Hides the wait dialog in case the failure happened before it was hidden, so the
                ' error box is not left behind it.
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        Else
            Dim rowHandle As Integer = 0
            Try
                ' Same guard as for education: no update on an empty grid, on the filter row, or
                ' with no selection.
                If Me.viewExperience.RowCount = 0 Or Me.viewExperience.IsFilterRow(Me.viewExperience.FocusedRowHandle) Or Me.viewExperience.SelectedRowsCount = 0 Then Exit Sub
                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")

                rowHandle = Me.viewExperience.FocusedRowHandle
                ' Cleared before refilling for the same reason as in the education branch: Add
                ' rejects keys that already exist.
                EduExpHashTable.Clear()
                EduExpHashTable.Add("Company", Me.viewExperience.GetRowCellValue(rowHandle, "EMPNAME".ToUpper))
                EduExpHashTable.Add("Position", Me.viewExperience.GetRowCellValue(rowHandle, "POSITIN".ToUpper))
                EduExpHashTable.Add("LocVal", Me.viewExperience.GetRowCellValue(rowHandle, "LOCATION".ToUpper))
                ' Dates are copied as the grid holds them, so an empty start or end date may reach
                ' the entry control as DBNull.
                EduExpHashTable.Add("JoinDT", Me.viewExperience.GetRowCellValue(rowHandle, "EXPSTDT".ToUpper))
                EduExpHashTable.Add("LeaveDT", Me.viewExperience.GetRowCellValue(rowHandle, "EXPENDDT".ToUpper))
                EduExpHashTable.Add("Achiev", Me.viewExperience.GetRowCellValue(rowHandle, "MAJORACHIEV".ToUpper))
                EduExpHashTable.Add("IndTypeCode", Me.viewExperience.GetRowCellValue(rowHandle, "INDTYPE".ToUpper))
                EduExpHashTable.Add("IndTypeVal", Me.viewExperience.GetRowCellValue(rowHandle, "Indu".ToUpper))
                EduExpHashTable.Add("ExpAreaVal", Me.viewExperience.GetRowCellValue(rowHandle, "EXPAREA".ToUpper))
                Dim frm As FrmDialogForm = New FrmDialogForm()
                frm.Text = "Edit - Experience Entry"

                Dim uc As frmExperienceEntry = New frmExperienceEntry("Edit")
                frm.MainPnl.Controls.Add(uc)
                frm.Width = uc.Width + 5
                frm.Height = uc.Height + 5
                uc.Dock = DockStyle.Fill

                MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                frm.ShowDialog(Mainfrm)
                frm.Dispose()

                ' Writes back to the captured row handle; the start-date column again gets
                ' DBNull.Value when the dialog left it empty.
                If EduExpHashTable.Count <> 0 Then
                    Me.viewExperience.SetRowCellValue(rowHandle, "EMPNAME".ToUpper, EduExpHashTable.Item("Company"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "POSITIN".ToUpper, EduExpHashTable.Item("Position"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "LOCATION".ToUpper, EduExpHashTable.Item("LocVal"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "EXPSTDT".ToUpper, IIf(IsNothing(EduExpHashTable.Item("JoinDT")) Or IsDBNull(EduExpHashTable.Item("JoinDT")), DBNull.Value, EduExpHashTable.Item("JoinDT")))
                    Me.viewExperience.SetRowCellValue(rowHandle, "EXPENDDT".ToUpper, EduExpHashTable.Item("LeaveDT"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "MAJORACHIEV".ToUpper, EduExpHashTable.Item("Achiev"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "INDTYPE".ToUpper, EduExpHashTable.Item("IndTypeCode"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "Indu".ToUpper, EduExpHashTable.Item("IndTypeVal"))
                    Me.viewExperience.SetRowCellValue(rowHandle, "EXPAREA".ToUpper, EduExpHashTable.Item("ExpAreaVal"))
                End If
            Catch ex As Exception
                MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End Try
        End If

        ' Refreshes and refocuses the experience grid after either branch, but not after the early
        ' Exit Sub.
        Me.grdExperience.Refresh()
        Me.viewExperience.RefreshData()
        Me.viewExperience.Focus()
    End Sub

#End Region

End Class
