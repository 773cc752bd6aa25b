' Sets up and drives a mail-management user control. The load handler prepares the status image
' combos, reads the query-string values and the selection flag, and configures the grids. Unless
' SetConfigureation leaves flg set, it also creates the per-user Data folder tree, locks the HTML
' body editor and sets up the bar managers. It then either opens the outbox or prefills a
' recipient, depending on candmain. The check-edit handlers translate between check states and the
' cell's value type, mirroring the result into the STATUS column. Other handlers filter subject
' keystrokes, close the parent form and show sent items.
Imports System.IO
Imports LumiSoft.Net
Imports LumiSoft.Net.MIME
Imports LumiSoft.Net.SMTP.Client
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils

Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl


    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendRecruitment.Click
    End Sub

    Private Sub ShowSendToMail()
    End Sub

    Private Sub frmSendMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        optimizeMemory()


        navBarControl1.View = New CustomView.MySkinNavigationPaneViewInfoRegistrator()
        navBarControl1.ResetStyles()

        ' Both combos share imgMailStatus; each item maps a value to the same image index, so
        ' attachment value 2 shows image 2 and flag values 0 and 1 show images 0 and 1.
        rptAttachImage.SmallImages = imgMailStatus
        rptflagImage.SmallImages = imgMailStatus
        rptAttachImage.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 2, 2)})
        rptflagImage.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 0, 0)})
        rptflagImage.Items.AddRange(New Object() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 1, 1)})
        lblSubject.Text = ""
        lblFrom.Text = ""

        Dim pos As Integer
        ' A pos of 0 hides navBarItem6; a pos of 1 or any other value leaves the nav bar
        ' unchanged.
        pos = MainModule.selection


        optimizeMemory()

        ' Val parses only the leading numeric part, so "12abc" gives 12 and a non-numeric string
        ' gives 0.
        ShowCand = Val(CStr(QueryString))
        ShowCand1 = Val(CStr(QueryString2))
        GridPropery(viewDeletedItems)
        GridPropery(viewInbox)
        GridPropery(viewSentItems)
        If pos = 0 Then
            navBarItem6.Visible = False
        ElseIf pos = 1 Then
        End If
        ' flg is cleared first so that only SetConfigureation can turn it on; when it is True
        ' afterwards, all remaining setup below is skipped.
        flg = False
        SetConfigureation()


        If flg Then
        Else
            ' Failures while clearing the editor are swallowed so that the folders and bars are
            ' still prepared.
            Try

                htmlBody.DocumentHTML = ""
            Catch web As Exception
            End Try


            Dim s As String = ""
            s = ""
            ' For an emailUid of "abc " this gives StartupPath\Data\abc; the existence checks make
            ' repeated loads harmless, and the four subfolders below are created under it.
            s = Application.StartupPath & "\Data\" & emailUid.Trim
            If Directory.Exists(s.Trim) = False Then
                Directory.CreateDirectory(Application.StartupPath & "\Data\" & emailUid.Trim)
            End If
            s = ""
            s = Application.StartupPath & "\Data\" & emailUid.Trim & "\Inbox"
            If Directory.Exists(s) = False Then
                Directory.CreateDirectory(s)
            End If

            s = ""
            s = Application.StartupPath & "\Data\" & emailUid.Trim & "\Outbox"
            If Directory.Exists(s) = False Then
                Directory.CreateDirectory(s)
            End If

            s = ""
            s = Application.StartupPath & "\Data\" & emailUid.Trim & "\SentItems"
            If Directory.Exists(s) = False Then
                Directory.CreateDirectory(s)
            End If

            s = ""
            s = Application.StartupPath & "\Data\" & emailUid.Trim & "\DeletedItems"
            If Directory.Exists(s) = False Then
                Directory.CreateDirectory(s)
            End If
            Try
                ' Locking is attempted inside Try, and an exception here does not abort the load.
                htmlBody.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_LOCK_ELEMENT, DHTMLEDLib.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT, Nothing)
            Catch web As Exception
            End Try

            htmlBody.Scrollbars = True
            htmlBody.ScrollbarAppearance = DHTMLEDLib.DHTMLEDITAPPEARANCE.DEAPPEAR_3D
            mailbar(4, BarEmailManager1)
            ' The comparison is trimmed and case-insensitive. "main" runs the outbox and nav-item
            ' handlers with Nothing arguments, so those handlers must not rely on sender. "cand"
            ' opens the first tab with the trimmed email as recipient. Any other value does
            ' neither.
            If candmain.Trim.ToLower = "main" Then
                cmbOutbox_Click(Nothing, Nothing)
                navBarItem1_LinkClicked(Nothing, Nothing)
            ElseIf candmain.Trim.ToLower = "cand" Then
                xtratabMailManagement.SelectedTabPageIndex = 0
                txtTo.Text = email.Trim
                mail = email.Trim
            End If

            mailbar(5, barManagerSentItems)

            mailbar(3, barManagerOutbox)


            mailbar(6, barManagerDeleteItems)

            mailbar(1, BarEmailManager3)

            xtratabMailManagement.Refresh()
            gridInbox.Focus()

            optimizeMemory()
        End If
    End Sub

    ''' <summary>
    ''' The returned value follows the type of the current EditValue. Checked gives True, "Yes" or
    ''' 1; Unchecked gives False, "No" or 0; Indeterminate gives False, "?" or -1. Any other type
    ''' gives Nothing.
    ''' </summary>
    Private Sub RepositoryItemCheckEdit1_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles RepositoryItemCheckEdit1.QueryValueByCheckState
        Dim mainCheck As DevExpress.XtraEditors.CheckEdit = sender
        Dim mainvalue As Object = mainCheck.EditValue

        Select Case e.CheckState
            Case CheckState.Checked
                If TypeOf (mainvalue) Is Boolean Then
                    e.Value = True
                ElseIf TypeOf (mainvalue) Is String Then
                    e.Value = "Yes"
                ElseIf TypeOf (mainvalue) Is Integer Then
                    e.Value = CInt(1)
                Else
                    e.Value = Nothing
                End If
                ' The field name passed is "STATUS". Only Checked and Unchecked write 1 or 0 to
                ' the focused row; Indeterminate leaves it untouched.
                viewSendTo.SetRowCellValue(viewSendTo.FocusedRowHandle, "Status".ToUpper, 1)
                viewSendTo.RefreshData()
            Case CheckState.Unchecked
                If TypeOf (mainvalue) Is Boolean Then
                    e.Value = False
                ElseIf TypeOf (mainvalue) Is String Then
                    e.Value = "No"
                ElseIf TypeOf (mainvalue) Is Integer Then
                    e.Value = CInt(0)
                Else
                    e.Value = Nothing
                End If
                viewSendTo.SetRowCellValue(viewSendTo.FocusedRowHandle, "Status".ToUpper, 0)
                viewSendTo.RefreshData()
            Case Else
                If TypeOf (mainvalue) Is Boolean Then
                    e.Value = False
                ElseIf TypeOf (mainvalue) Is String Then
                    e.Value = "?"
                ElseIf TypeOf (mainvalue) Is Integer Then
                    e.Value = CInt(-1)
                Else
                    e.Value = Nothing
                End If
        End Select
        ' Marking the event handled makes the editor store e.Value instead of its default value.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' This is the reverse of the mapping above. Boolean ToString yields "True" or "False", so
    ''' every value produced there maps back, with -1 and "?" falling into Indeterminate.
    ''' </summary>
    Private Sub RepositoryItemCheckEdit1_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles RepositoryItemCheckEdit1.QueryCheckStateByValue
        If e.Value Is Nothing Then
            ' With no value, Handled stays False and the editor applies its default check state.
            Return
        End If
        Dim mainval As String = e.Value.ToString()
        Select Case mainval
            Case "True", "Yes", "1"
                e.CheckState = CheckState.Checked
            Case "False", "No", "0"
                e.CheckState = CheckState.Unchecked
            Case Else
                e.CheckState = CheckState.Indeterminate
        End Select
        e.Handled = True
    End Sub


    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Any exception from closing, including a missing parent form, is ignored.
        Try
            Me.ParentForm.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtSubject_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubject.KeyPress
        ' Only ASCII letters, digits, space (32), backspace (8), Enter (13) and the listed
        ' punctuation pass through. Characters such as '=' or quotes are blocked by setting
        ' Handled.
        If (CStr(e.KeyChar) >= "0" And CStr(e.KeyChar) <= "9") Or (CStr(e.KeyChar) >= "a" And CStr(e.KeyChar) <= "z") Or (CStr(e.KeyChar) >= "A" And CStr(e.KeyChar) <= "Z") Or CStr(e.KeyChar) = "-" Or CStr(e.KeyChar) = "," Or CStr(e.KeyChar) = "_" Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 8 Or CStr(e.KeyChar) = "(" Or CStr(e.KeyChar) = ")" Or CStr(e.KeyChar) = "/" Or CStr(e.KeyChar) = "<" Or CStr(e.KeyChar) = ">" Or CStr(e.KeyChar) = "[" Or CStr(e.KeyChar) = "]" Or CStr(e.KeyChar) = "!" Or CStr(e.KeyChar) = "@" Or CStr(e.KeyChar) = "#" Or CStr(e.KeyChar) = "$" Or CStr(e.KeyChar) = "&" Or CStr(e.KeyChar) = "%" Or CStr(e.KeyChar) = "*" Or CStr(e.KeyChar) = "+" Or CStr(e.KeyChar) = "\" Or CStr(e.KeyChar) = "|" Or CStr(e.KeyChar) = ";" Or CStr(e.KeyChar) = ":" Or CStr(e.KeyChar) = "." Or CStr(e.KeyChar) = "?" Or Asc(e.KeyChar) = 13 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub cmdSentItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The grid is rebound only when Mail.xml exists in the user's folder; the tab switch below
        ' happens either way.
        Dim f As New System.IO.FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")

        If (CBool(f.Exists)) Then

            Dim ds As New DataSet()

            ds = SentItemsCrateTable(ds)
            ' The old source is cleared before the SentItem table is bound.
            grdSentItems.DataSource = Nothing
            grdSentItems.DataSource = ds.Tables("SentItem")

            ' The image editor is assigned to the first column after the new table is bound.
            viewSentItems.Columns.Item(0).ColumnEdit = rptSentItemImage

            SentitemsVisibility()
        End If


        xtratabMailManagement.SelectedTabPageIndex = 4


    End Sub

End Class
