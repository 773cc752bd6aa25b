Imports LumiSoft.Net
Imports LumiSoft.Net.IMAP
Imports LumiSoft.Net.IMAP.Client
Imports LumiSoft.Net.Mime
Imports LumiSoft.Net.Mail
Imports LumiSoft.Net.SMTP.Client
Imports System.Web.HttpUtility
Imports System.IO
Imports Microsoft.Office.Interop
Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Windows Form Designer generated code "

#Region " variable declarations "

#End Region

#End Region

    ''' <summary>
    ''' Prints the mail focused in the Deleted Items grid and does nothing when no data row is
    ''' focused. A focused handle below zero means there is no focused data row.
    ''' </summary>
    Private Sub barManagerDeleteItems_Email_Print(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barManagerDeleteItems.Email_Print
        If viewDeletedItems.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        PrintHtmlSentitem(viewDeletedItems.GetRowCellValue(viewDeletedItems.FocusedRowHandle, "Body"), viewDeletedItems.GetRowCellValue(viewDeletedItems.FocusedRowHandle, "To"), Replace(Replace(viewDeletedItems.GetRowCellValue(viewDeletedItems.FocusedRowHandle, "Cc"), "<", ""), ">", ""), Replace(Replace(viewDeletedItems.GetRowCellValue(viewDeletedItems.FocusedRowHandle, "From"), "<", ""), ">", ""), viewDeletedItems.GetRowCellValue(viewDeletedItems.FocusedRowHandle, viewDeletedItems.Columns("Attachment")), viewDeletedItems.GetRowCellValue(viewDeletedItems.FocusedRowHandle, viewDeletedItems.Columns("Time")), viewDeletedItems.GetRowCellValue(viewDeletedItems.FocusedRowHandle, viewDeletedItems.Columns("Subject")))

    End Sub


    ''' <summary>
    ''' Rebuilds the reading pane for the newly focused inbox mail. It fills the header labels and
    ''' the two attachment tables and shows the body. It marks the mail as read and saves that, then
    ''' restores the selection that the refresh disturbs.
    ''' </summary>
    Private Sub viewInbox_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewInbox.FocusedRowChanged
        If viewInbox.FocusedRowHandle < 0 Then Exit Sub
        Try
            Dim TmpCount As Integer
            ' The row handle is saved before anything changes, because RefreshData and UnselectRow
            ' below can move focus. The saved row is selected and focused again at the end.
            TmpCount = viewInbox.FocusedRowHandle
            ClearControlViewinbox()

            'split and diplay
            lblTo.Text = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "To").ToString()
            lblTo.ToolTip = lblTo.Text
            lblFrom.Text = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "From").ToString()
            lblFrom.ToolTip = lblFrom.Text
            ' The Cc label is filled only when the view has a Cc column. Columns("Cc") gives no
            ' column otherwise, so Contains is False.
            If viewInbox.Columns.Contains(viewInbox.Columns("Cc")) Then
                lblCc.Text = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Cc").ToString()
                lblCc.ToolTip = lblCc.Text
            End If
            lblSubject.Text = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Subject").ToString()
            lblSubject.ToolTip = lblSubject.Text
            ' htble maps indexes to attachment names and htbleValues maps indexes to file paths.
            ' Both are emptied so no entry from the previously focused mail survives. keyHtble
            ' ends as the last index visited.
            htble.Clear()
            htbleValues.Clear()
            keyHtble = 0
            Dim tempS() As String
            Dim tempS1() As String
            listAttachmentInbox.Items.Clear()
            If Trim(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Attachment").ToString()) <> "" Then
                Try
                    Dim Cal_path As String
                    Dim v As Integer
                    Dim q As Integer
                    ' The Attachment text is comma-separated with a trailing comma, which is
                    ' removed before splitting. For example, "cv.doc,photo.jpg," becomes
                    ' "cv.doc,photo.jpg" and then the two names. If the text has no comma,
                    ' LastIndexOf gives -1 and Remove throws. The inner Catch then leaves the
                    ' attachment list empty.
                    Cal_path = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Attachment").ToString().Remove(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Attachment").ToString().LastIndexOf(","), 1)
                    tempS1 = Split(Cal_path, ",")
                    htble.Clear()
                    For v = 0 To tempS1.Length - 1
                        If tempS1(v).Trim() <> "" Then
                            ' Blank entries are skipped, but each key is the split index v. A key
                            ' therefore matches its list position only while no blank entry comes
                            ' before it.
                            htble.Add(v, tempS1(v))
                            listAttachmentInbox.Items.Add(tempS1(v))
                        End If
                        keyHtble = v
                    Next
                    Cal_path = ""
                    ' The Path column is handled with or without a trailing comma. Its entries are
                    ' keyed by split index so that htbleValues(SelectedIndex) in the open, save
                    ' and import handlers finds the path of the listed name. The two columns must
                    ' list files in the same order.
                    If viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Path").ToString().LastIndexOf(",") >= 0 Then
                        Cal_path = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Path").ToString().Remove(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Path").ToString().LastIndexOf(","), 1)
                    Else
                        Cal_path = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Path").ToString()
                    End If
                    tempS = Split(Cal_path, ",")
                    For q = 0 To tempS.Length - 1
                        If tempS(q).Trim() <> "" Then
                            htbleValues.Add(q, tempS(q))
                        End If
                    Next
                Catch exp As Exception
                End Try
            End If
            Try
                ' The Body value is loaded as HTML first. When the resulting document is empty,
                ' the same value is set as plain text instead.
                htmlBody.DocumentHTML = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Body")
                If htmlBody.DocumentHTML = "" Then
                    htmlBody.Text = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Body")
                End If
            Catch ex As Exception

            End Try

            ' Flag "0" marks an unread mail. It is changed to "1", and the whole dataset ds1 is
            ' rewritten to Data\<emailUid>\Mail.xml under the startup folder, so the read state
            ' survives a restart. The file is written only when the flag actually changes.
            If CStr(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Flag")) = "0" Then
                viewInbox.SetRowCellValue(viewInbox.FocusedRowHandle, "Flag", "1")
                ds1.WriteXml(Application.StartupPath + "\Data\" + emailUid + "\Mail.xml")
            End If
            ' The status is recounted and the grid refreshed after the flag change, so RowStyle
            ' stops drawing this row in bold.
            Call InboxMailsStatus()
            viewInbox.RefreshData()
            ' GetSelectedRows()(0) needs at least one selected row. If none is selected, the
            ' exception goes to the outer Catch, and the Finally block still runs.
            viewInbox.UnselectRow(viewInbox.GetSelectedRows()(0))
            viewInbox.SelectRow(TmpCount)
            viewInbox.FocusedRowHandle = TmpCount
        Catch ex As Exception
        Finally
            ' These two calls run on every path past the first check, even when loading the row
            ' failed. The early exit for a negative handle sits before the Try, so it skips them.
            optimizeMemory()
            viewInbox_Click(Nothing, Nothing)
        End Try
    End Sub
    Private Sub viewInbox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewInbox.MouseUp
        Try
            Dim hitInfo As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            ' CalcHitInfo turns the mouse position, in the grid's client coordinates, into the
            ' grid element under the pointer. The check below compares that element's name as a
            ' string.
            hitInfo = Me.viewInbox.CalcHitInfo(New System.Drawing.Point(e.X, e.Y))

            ' A right-click on a mail's cell or row indicator opens the Import Resume menu.
            If (hitInfo.RowHandle >= 0) Then
                If hitInfo.HitTest.ToString = "RowCell" Or hitInfo.HitTest.ToString = "RowIndicator" Then
                    If e.Button = Windows.Forms.MouseButtons.Right Then
                        PopupMenu1.ShowPopup(MousePosition)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub viewInbox_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles viewInbox.RowStyle
        ' Unread mails (Flag "0", as InboxMailsStatus counts them) are drawn bold.
        If CStr(viewInbox.GetRowCellValue(e.RowHandle, "Flag")) = "0" Then
            ' A new bold font is built from the default appearance font each time the event fires
            ' for an unread row.
            e.Appearance.Font = New System.Drawing.Font(DevExpress.Utils.AppearanceObject.DefaultFont, FontStyle.Bold)
        End If
    End Sub
    ''' <summary>
    ''' Imports a resume from the focused inbox mail. It scans the mail's stored paths for the first
    ''' .doc or .docx file and checks that file's size and path length and the candidate limit. It
    ''' then opens the ImportResume dialog for it.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try
            ' When blnRegister is False, the CANDIDATE table is capped. With 100 or more rows,
            ' message A161 is shown and nothing is imported. The same check is repeated just
            ' before the dialog opens.
            If blnRegister = False Then
                If MyCon.ExecuteScalar("select count(*) from CANDIDATE") >= 100 Then
                    MyCon.InformationMessage(Message("A161"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            End If
            ' QueryString is the same variable that lnkTo_LinkClicked reads addresses from after
            ' the address book closes. It is reset to 0 before an import.
            QueryString = 0
            QueryString = 0
            Dim blnResume As Boolean = False
            Dim Path() As String
            Dim I As Integer
            ' A trailing comma in Path yields a blank last entry, which the loop skips. A Path
            ' that is entirely blank ends the handler without any message.
            Path = Split(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Path"), ",")
            If Path.Length = 1 And Path(0).Trim() = "" Then
                Exit Sub
            End If
            For I = 0 To Path.Length - 1
                If Path(I).Trim() <> "" Then
                    Dim myfileinfo As New System.IO.FileInfo(Path(I).Trim())
                    ' Only the first Word file found is considered. Other extensions are passed
                    ' over, and the comparison ignores case.
                    If myfileinfo.Extension.ToUpper = ".doc".ToUpper Or myfileinfo.Extension.ToUpper = ".DOCX" Then
                        Dim objnewfileinfo As New System.IO.FileInfo(Path(I).Trim())
                        ' A Word file of 276480 bytes or more shows A164 and ends the handler, so
                        ' later attachments are not tried.
                        If objnewfileinfo.Length >= 276480 Then
                            MyCon.InformationMessage(Message("A164"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                        If (System.IO.Path.GetExtension(Path(I).Trim()).ToUpper <> ".DOC") And (System.IO.Path.GetExtension(Path(I).Trim()).ToUpper <> ".DOCX") Then
                            MyCon.InformationMessage(Message("A205"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                        ' A trimmed path longer than 255 characters is refused with A206.
                        If Path(I).Trim().Length > 255 Then
                            MyCon.InformationMessage(Message("A206"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                        blnResume = True

                        If blnRegister = False Then
                            If MyCon.ExecuteScalar("select count(*) from CANDIDATE") >= 100 Then
                                MyCon.InformationMessage(Message("A161"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                                Exit Sub
                            End If
                        End If
                        ' The wait dialog stays up while ImportResume is built and shown modally,
                        ' and it is hidden once the dialog is disposed. If ChangeInResume is True
                        ' afterwards, a fresh candidate list opens as a "Candidates" tab.
                        MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
                        Dim frm As New ImportResume(Path(I).Trim())
                        frm.ShowDialog()
                        frm.Dispose()
                        MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                        Dim MylistofCandidate As FrmCandidateList
                        If ChangeInResume = True Then
                            MylistofCandidate = New FrmCandidateList
                            Mainfrm.ShowControl(MylistofCandidate, "Candidates", Mainfrm.imgTabTitle.Images(1))
                        End If
                        ' The loop stops after one import, so a mail with two Word attachments
                        ' imports only the first.
                        Exit For

                    End If
                End If
            Next
            ' A141 is shown only when the loop found no Word file. Exits above leave without
            ' reaching it.
            If blnResume = False Then
                MyCon.InformationMessage(Message("A141"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End If
            blnResume = False
        Catch ex As Exception
            ' The wait dialog is hidden in both Catch and Finally, so a failure inside
            ' ImportResume does not leave it on screen.
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
        Finally
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected inbox attachment with its associated program. The path is taken from
    ''' htbleValues at the list index. Any "DeletedItems" in the path is rewritten to "Inbox" before
    ''' it is opened.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            If listAttachmentInbox.SelectedIndex >= 0 Then
                Dim process As New System.Diagnostics.Process
                Dim filename As String
                Try
                    filename = htbleValues(listAttachmentInbox.SelectedIndex)
                    filename = filename.Replace("DeletedItems", "Inbox")
                Catch ex As Exception

                End Try
                process = ShellOpen(filename)
                ' WaitForExit blocks this handler, and so the UI thread, until the opened process
                ' exits.
                process.WaitForExit()
            End If
        Catch xceptn As Exception

        End Try
    End Sub

    Private Sub listAttachmentInbox_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listAttachmentInbox.MouseUp
        Try
            If listAttachmentInbox.SelectedIndex >= 0 Then
                ' This reads as (e.Button = Right) = True, so the attachment menu opens only on a
                ' right-click over a selected item.
                If e.Button = MouseButtons.Right = True Then
                    popupAttachInbox.ShowPopup(MousePosition)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the selected inbox attachment to a location the user picks. The dialog suggests the
    ''' listed name, and the source file comes from htbleValues at the same index. An existing
    ''' target is overwritten.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            If listAttachmentInbox.Items.Count <= 0 Then
                Exit Sub
            End If
            If listAttachmentInbox.SelectedIndex >= 0 Then
                Dim saveFile As New SaveFileDialog
                saveFile.RestoreDirectory = True
                saveFile.FileName = listAttachmentInbox.SelectedItem.trim
                If saveFile.ShowDialog() = DialogResult.OK Then
                    Try
                        Dim fileCopy As FileInfo
                        fileCopy = New FileInfo(htbleValues(listAttachmentInbox.SelectedIndex))
                        ' A missing source file is skipped with no message. A failed copy shows
                        ' A136.
                        If fileCopy.Exists() Then
                            fileCopy.CopyTo(saveFile.FileName, True)
                            Application.DoEvents()
                        End If
                    Catch exp As Exception
                        MyCon.InformationMessage(Message("A136"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Finally
                        optimizeMemory()
                    End Try
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub linkAddAttach_OpenLink(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles linkAddAttach.OpenLink
    End Sub
    ''' <summary>
    ''' Adds files to the outgoing mail through three size checks. Each new file and the running
    ''' total of the new selection must stay under 5242880 bytes. Then the new total plus the sizes
    ''' of files already attached must not exceed 5242880.
    ''' </summary>
    Private Sub linkAddAttach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles linkAddAttach.Click
        Try
            Dim OpenFileAttachment As New OpenFileDialog()
            Dim fileLen As Long
            Dim fileSize As Integer
            fileLen = 0
            OpenFileAttachment.Multiselect = True
            If OpenFileAttachment.ShowDialog() = DialogResult.OK Then
                Dim Indx As Short
                For Indx = 0 To OpenFileAttachment.FileNames.Length - 1
                    Dim myfileinfo As New System.IO.FileInfo(OpenFileAttachment.FileNames(Indx))
                    ' Any single file, or running total, reaching 5242880 bytes stops the whole
                    ' selection before anything is added.
                    If myfileinfo.Length >= 5242880 Then
                        MyCon.InformationMessage(Message("A88"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    Else
                        fileSize += myfileinfo.Length
                        If fileSize >= 5242880 Then
                            MyCon.InformationMessage(Message("A88"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                    End If
                Next
                If listviewAttachment.Items.Count > 0 Then
                    fileLen = 0
                    Dim I As Integer
                    For I = 0 To listviewAttachment.Items.Count - 1
                        ' Each attached item's Tag holds its full path, which is read again here
                        ' to total the sizes on disk. For example, 3000000 bytes already attached
                        ' plus 2500000 new gives 5500000, which is refused.
                        Dim myfileinfo As New System.IO.FileInfo(listviewAttachment.Items(I).Tag.Trim)
                        fileLen += myfileinfo.Length
                    Next
                End If
                Dim size As Long
                size = Val(fileLen) + fileSize
                If size > 5242880 Then
                    MyCon.InformationMessage(Message("A88"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                Dim Indx1 As Short
                Dim myfileinfo1 As System.IO.FileInfo
                Dim lfl As ListViewItem
                Dim lflLen As Long
                Dim lfF As Double
                Dim chkduplicate As ListViewItem
                For Indx1 = 0 To OpenFileAttachment.FileNames.Length - 1
                    myfileinfo1 = New System.IO.FileInfo(OpenFileAttachment.FileNames(Indx1).ToString)
                    lfl = New ListViewItem
                    lflLen = myfileinfo1.Length
                    ' Sizes of seven or more digits are shown in MB, and smaller ones in KB. For
                    ' example, 2048000 bytes gives 2048000 / 1024000 = "(2MB)", and 51200 bytes
                    ' gives 51200 / 1024 = "(50KB)".
                    If lflLen.ToString().Length > 6 Then
                        lfF = myfileinfo1.Length / 1024000
                        lfl.Text = myfileinfo1.Name.ToString() + "(" + CStr(Math.Round(lfF, 2)) + "MB)"
                    Else
                        lfF = myfileinfo1.Length / 1024
                        lfl.Text = myfileinfo1.Name.ToString() + "(" + CStr(Math.Round(lfF, 2)) + "KB)"
                    End If
                    lfl.Tag = OpenFileAttachment.FileNames(Indx1).ToString()
                    ' A file whose full path is already attached shows A103 and stops the loop.
                    ' Files from this selection added before it stay in the list.
                    For Each chkduplicate In listviewAttachment.Items
                        If chkduplicate.Tag = myfileinfo1.FullName.ToString() Then
                            MyCon.InformationMessage(Message("A103"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                    Next
                    listviewAttachment.Items.Add(lfl)
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub linkRemoveAttach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles linkRemoveAttach.Click
        RemoveAttachement()
    End Sub

    Private Sub listviewAttachment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles listviewAttachment.KeyDown
        If e.KeyCode = Keys.Delete Then RemoveAttachement()
    End Sub

    ''' <summary>
    ''' To, Cc and Bcc open the address book in a dialog, as frmClient does. Its ticked addresses
    ''' ("a@x, b@y, ") join the addresses already typed, without the trailing separator that the
    ''' send check would refuse.
    ''' </summary>
    Private Sub lnkTo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTo.LinkClicked, lnkCC.LinkClicked, lnkBcc.LinkClicked
        Dim frmDE As New FrmDialogForm
        ' The clicked link's text minus its trailing colon ("Cc:" becomes "Cc") is passed to the
        ' address book.
        Dim tmpEmail As New frmEmailAddressBook(CType(sender, LinkLabel).Text.TrimEnd(":"c))
        frmDE.MainPnl.Controls.Add(tmpEmail)
        frmDE.Text = "Address Book"
        frmDE.Width = tmpEmail.Width + 5
        frmDE.Height = tmpEmail.Height + 5
        tmpEmail.Dock = DockStyle.Fill
        frmDE.ShowDialog(Mainfrm)
        ' All three boxes are rebuilt after any of the three links is clicked. For an empty To box
        ' and QueryString "b@y, ", the text ", , b@y, " is trimmed of spaces and commas to "b@y".
        txtTo.Text = (txtTo.Text & ", " & QueryString).Trim(" "c, ","c)
        txtcc.Text = (txtcc.Text & ", " & QueryString1).Trim(" "c, ","c)
        txtBcc.Text = (txtBcc.Text & ", " & QueryString2).Trim(" "c, ","c)
        frmDE.Dispose()
    End Sub

    ''' <summary>
    ''' Removes every selected attachment, walking backwards because each removal shrinks
    ''' SelectedItems. A forward walk would skip items. It is called from both the remove link and
    ''' the Delete key.
    ''' </summary>
    Private Sub RemoveAttachement()
        For i As Integer = listviewAttachment.SelectedItems.Count - 1 To 0 Step -1
            listviewAttachment.Items.Remove(listviewAttachment.SelectedItems(i))
        Next
    End Sub

    Private Sub listAttachmentInbox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listAttachmentInbox.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Imports a resume from the single attachment selected in the inbox list. It uses the same
    ''' checks, order and candidate limit as the toolbar import, but the path comes from htbleValues
    ''' at the selected index.
    ''' </summary>
    Private Sub miImportResume_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miImportResume.ItemClick
        Try
            If blnRegister = False Then
                If MyCon.ExecuteScalar("select count(*) from CANDIDATE") >= 100 Then
                    MyCon.InformationMessage(Message("A161"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            End If
            QueryString = 0
            QueryString = 0
            Dim blnResume As Boolean = False
            Dim Path As String
            ' When nothing is selected, SelectedIndex is -1 and the lookup finds no path. The
            ' Catch then hides the wait dialog.
            Path = htbleValues(listAttachmentInbox.SelectedIndex)
            If Path.Trim() <> "" Then
                Dim myfileinfo As New System.IO.FileInfo(Path.Trim())
                ' A selected attachment that is not .doc or .docx leaves blnResume False, so A141
                ' is shown below.
                If myfileinfo.Extension.ToUpper = ".doc".ToUpper Or myfileinfo.Extension.ToUpper = ".DOCX" Then
                    Dim objnewfileinfo As New System.IO.FileInfo(Path.Trim())
                    If objnewfileinfo.Length >= 276480 Then
                        MyCon.InformationMessage(Message("A164"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End If
                    If (System.IO.Path.GetExtension(Path.Trim()).ToUpper <> ".DOC") And (System.IO.Path.GetExtension(Path.Trim()).ToUpper <> ".DOCX") Then
                        MyCon.InformationMessage(Message("A205"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End If
                    If Path.Trim().Length > 255 Then
                        MyCon.InformationMessage(Message("A206"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End If
                    blnResume = True
                    If blnRegister = False Then
                        If MyCon.ExecuteScalar("select count(*) from CANDIDATE") >= 100 Then
                            MyCon.InformationMessage(Message("A161"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                    End If
                    MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
                    Dim frm As New ImportResume(Path.Trim())
                    frm.ShowDialog()
                    frm.Dispose()
                    MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
                    Dim MylistofCandidate As FrmCandidateList
                    If ChangeInResume = True Then
                        MylistofCandidate = New FrmCandidateList
                        Mainfrm.ShowControl(MylistofCandidate, "Candidates", Mainfrm.imgTabTitle.Images(1))
                    End If
                End If
            End If
            ' The wait dialog is hidden before the final message, so the message is not covered.
            ' Catch and Finally hide it again on every exit.
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
            If blnResume = False Then
                MyCon.InformationMessage(Message("A141"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            End If
            blnResume = False
        Catch ex As Exception
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
        Finally
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")

        End Try
    End Sub

    Private Sub xtratabMailManagement_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles xtratabMailManagement.KeyUp
    End Sub
End Class
