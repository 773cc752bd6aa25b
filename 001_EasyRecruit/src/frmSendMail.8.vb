' Handles the mail folder actions of frmSendMail: moving selected Inbox mails and their attachment
' files into DeletedItems, routing the toolbar Delete, Compose, Forward and Reply commands, and
' pre-filling the compose tab, which is tab page 0. Inbox and DeletedItems rows share one DataSet,
' ds1, which is saved as Data\<emailUid>\Mail.xml under the application folder. Deletion reloads
' ds1 through InboxCrateTable and DeletedItemsCrateTable, moves the rows and files, and then
' rewrites the whole file. The shared Delete flag lets the toolbar reuse the Inbox key handler
' without a key event, so it must be set before that call. Forward and Reply find the source grid
' by matching the selected tab's caption, clear the compose fields with ClearSendMail and switch
' to tab 0.
Imports System.IO
Imports EasyRecruit.MainModule

Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Makes sure the dataset holds a DeletedItems table of 14 string columns. When Mail.xml exists
    ''' under Data\emailUid, the dataset is first emptied and reloaded from that file. If anything
    ''' throws, the Catch passes the exception on to the caller.
    ''' </summary>
    Private Function DeletedItemsCrateTable(ByVal dsDeletedItems As DataSet) As DataSet
        Try
            ' The new table is only added to the dataset when no DeletedItems table exists at that
            ' point; in every other path it is dropped unused.
            Dim dtDeletedItems As New DataTable("DeletedItems")
            Dim fiDeletedItems As New FileInfo(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
            ' Without Mail.xml nothing is read. An existing DeletedItems table keeps whatever rows
            ' it already holds, and a missing one is created empty.
            If fiDeletedItems.Exists = False Then
                If dsDeletedItems.Tables.Contains("DeletedItems") = False Then
                    dtDeletedItems.Columns.Add("Flag", GetType(String))
                    dtDeletedItems.Columns.Add("AttachFlag", GetType(String))
                    dtDeletedItems.Columns.Add("EmailNo", GetType(String))
                    dtDeletedItems.Columns.Add("To", GetType(String))
                    dtDeletedItems.Columns.Add("Cc", GetType(String))
                    dtDeletedItems.Columns.Add("Bcc", GetType(String))
                    dtDeletedItems.Columns.Add("From", GetType(String))
                    dtDeletedItems.Columns.Add("Subject", GetType(String))
                    dtDeletedItems.Columns.Add("Time", GetType(String))
                    dtDeletedItems.Columns.Add("Path", GetType(String))
                    dtDeletedItems.Columns.Add("Attachment", GetType(String))
                    dtDeletedItems.Columns.Add("Body", GetType(String))
                    dtDeletedItems.Columns.Add("MailStatus", GetType(String))
                    dtDeletedItems.Columns.Add("AttachmentRename", GetType(String))
                    dsDeletedItems.Tables.Add(dtDeletedItems)
                    ' AcceptChanges leaves every row in the dataset Unchanged, so rows added
                    ' earlier no longer count as added.
                    dsDeletedItems.AcceptChanges()
                End If
            Else
                If fiDeletedItems.Exists = True Then
                    If dsDeletedItems.Tables.Contains("DeletedItems") = True Then
                        dsDeletedItems.Tables("DeletedItems").Clear()
                    End If
                    ' Clearing all rows first means ReadXml refills the tables from the file
                    ' rather than adding the file's rows to those already in memory. Clear keeps
                    ' the tables and their columns.
                    dsDeletedItems.Clear()
                    dsDeletedItems.ReadXml(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
                    ' When the file gives no DeletedItems table, the table is built with the same
                    ' 14 columns as on a first run.
                    If dsDeletedItems.Tables.Contains("DeletedItems") = False Then
                        dtDeletedItems.Columns.Add("Flag", GetType(String))
                        dtDeletedItems.Columns.Add("AttachFlag", GetType(String))
                        dtDeletedItems.Columns.Add("EmailNo", GetType(String))
                        dtDeletedItems.Columns.Add("To", GetType(String))
                        dtDeletedItems.Columns.Add("Cc", GetType(String))
                        dtDeletedItems.Columns.Add("Bcc", GetType(String))
                        dtDeletedItems.Columns.Add("From", GetType(String))
                        dtDeletedItems.Columns.Add("Subject", GetType(String))
                        dtDeletedItems.Columns.Add("Time", GetType(String))
                        dtDeletedItems.Columns.Add("Path", GetType(String))
                        dtDeletedItems.Columns.Add("Attachment", GetType(String))
                        dtDeletedItems.Columns.Add("Body", GetType(String))
                        dtDeletedItems.Columns.Add("MailStatus", GetType(String))
                        dtDeletedItems.Columns.Add("AttachmentRename", GetType(String))
                        dsDeletedItems.Tables.Add(dtDeletedItems)
                        dsDeletedItems.AcceptChanges()
                    End If
                End If
            End If
            Return dsDeletedItems
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Moves the Inbox rows selected in viewInbox into DeletedItems. Attachment files listed in
    ''' each row's Path are copied into Data\&lt;uid&gt;\DeletedItems and removed from their old
    ''' place. Each row is then imported into DeletedItems with its Path rewritten and removed from
    ''' Inbox, and Mail.xml is rewritten from ds1 before the Inbox grid is reloaded. The handler
    ''' runs on any key, but it acts only for Delete or when the Delete flag is set.
    ''' </summary>
    Private Sub viewInbox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles viewInbox.KeyDown
        Dim dsMailInbox As New DataSet
        Dim path As String
        Dim fi1 As FileInfo
        Dim dvInbox As DataView
        Dim dvDeletedItems As DataView
        Dim r As DataRow
        Dim r1 As Integer
        ' These checks come before the flag is touched, so a toolbar call on an empty grid returns
        ' with Delete still set and relies on the caller to reset it.
        If viewInbox.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        If CType(viewInbox.GetSelectedRows, Array).Length <= 0 Then
            Exit Sub
        End If
        Try

            ' When the toolbar sets Delete to True, AndAlso stops before e.KeyCode is read, which
            ' is what lets that caller pass e as Nothing.
            If Delete = False AndAlso e.KeyCode <> Keys.Delete Then
                Exit Sub
            End If
            fi1 = New FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")

            Dim selectedRows() As Integer = viewInbox.GetSelectedRows
            ds1.Clear()

            ds1 = InboxCrateTable(ds1)
            ' DeletedItemsCrateTable reloads ds1 from Mail.xml when that file exists, so the move
            ' works on the saved rows.
            ds1 = DeletedItemsCrateTable(ds1)
            dvInbox = New DataView(ds1.Tables("Inbox"))
            dvInbox.Sort = "EmailNo"
            Dim i As Integer
            For i = 0 To CType(selectedRows, Array).Length - 1
                ' The comma test runs on the type name of the cell value, not the value. For a
                ' String cell that name is System.String, which has no comma, so the Else branch
                ' takes the cell text as it stands. A DBNull cell gives an empty path, which skips
                ' the file step.
                If viewInbox.GetRowCellValue(selectedRows(i), viewInbox.Columns("Path")).GetType.ToString.LastIndexOf(",") >= 0 Then

                    path = viewInbox.GetRowCellValue(selectedRows(i), viewInbox.Columns("Path")).ToString.Remove(viewInbox.GetRowCellValue(selectedRows(i), viewInbox.Columns("Path")).GetType.ToString.LastIndexOf(","), 1)
                Else

                    path = viewInbox.GetRowCellValue(selectedRows(i), viewInbox.Columns("Path")).ToString
                End If
                If path.Trim <> "" Then
                    Dim arPath() As String = Split(path, ",")
                    Dim j As Integer
                    For j = 0 To arPath.Length - 1
                        Dim strPath As String
                        strPath = arPath(j).ToString
                        ' Path is a comma-separated list of files. Empty pieces, such as the one
                        ' after a trailing comma, are skipped.
                        If Trim(Replace(strPath.Trim, ",", "")) <> "" Then
                            Dim attchment1 As New FileInfo(strPath)
                            ' Only the file name is kept, so a file of the same name already in
                            ' DeletedItems, from this mail or another, is overwritten by the copy.
                            Dim dest As String = Application.StartupPath & "\Data\" & emailUid.Trim & "\DeletedItems\" & attchment1.Name
                            If attchment1.Exists = True Then
                                attchment1.CopyTo(dest, True)
                                Try
                                    ' Resetting the attributes clears read-only so the delete can
                                    ' go ahead. A failure here is swallowed, which leaves both the
                                    ' copy and the original in place, and the loop moves on to the
                                    ' next file.
                                    System.IO.File.SetAttributes(strPath, System.IO.FileAttributes.Normal)
                                    Application.DoEvents()
                                    attchment1.Delete()
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Next
                End If
            Next
            dvInbox.Sort = "EmailNo"
            ' Rows.Find below needs this primary key on EmailNo; without it, Find throws.
            ds1.Tables("Inbox").PrimaryKey = New DataColumn() {ds1.Tables("Inbox").Columns("EmailNo")}
            dvDeletedItems = New DataView(ds1.Tables("DeletedItems"))
            For r1 = 0 To CType(selectedRows, Array).Length - 1
                ' Find needs the view sorted on EmailNo, and it returns -1 when the mail is not
                ' yet in DeletedItems.
                dvDeletedItems.Sort = "EmailNo"
                ' Subtracting r1 lowers each handle by the number of rows already deleted in this
                ' loop. With handles 2 and 5 selected, the second pass reads handle 4, which is
                ' where the old row 5 sits once the row at 2 has left the view.
                If dvDeletedItems.Find(viewInbox.GetRowCellValue(selectedRows(r1) - r1, "EmailNo")) >= 0 Then
                Else
                    ' A mail already in DeletedItems is not imported twice, but its Inbox row is
                    ' still deleted below. If Find returns Nothing, the exception ends in the
                    ' Catch message before anything is written.
                    ds1.Tables("DeletedItems").ImportRow(ds1.Tables("Inbox").Rows.Find(viewInbox.GetRowCellValue(selectedRows(r1) - r1, "EmailNo")))
                    Dim path1 As Object = ds1.Tables("DeletedItems").Rows.Count - 1
                    ' ImportRow appends, so the last row is the copy. Column 9 is Path in the
                    ' 14-column layout, and each Inbox in it becomes DeletedItems to match the
                    ' folder the files were copied into.
                    ds1.Tables("DeletedItems").Rows(path1).Item(9) = ds1.Tables("DeletedItems").Rows(path1).Item(9).ToString.Replace("Inbox", "DeletedItems")
                End If
                ds1.Tables("Inbox").Rows.Find(viewInbox.GetRowCellValue(selectedRows(r1) - r1, "EmailNo")).Delete()
                htmlBody.DocumentHTML = ""
                lblSubject.Text = ""
                lblTo.Text = ""
                lblFrom.Text = ""
                listAttachmentInbox.Items.Clear()
                lblCc.Text = ""
            Next
            ' AcceptChanges removes the deleted Inbox rows for good, so WriteXml below does not
            ' save them.
            ds1.Tables("Inbox").AcceptChanges()
            viewInbox.RefreshData()
            ds1.Tables("DeletedItems").AcceptChanges()
            ' The old file is removed, and every table in ds1 is written back as Mail.xml.
            If fi1.Exists = True Then
                fi1.Delete()
            End If
            ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
            ' Reloads the Inbox view from the file just written.
            cmdInbox_Click(Nothing, Nothing)
            Delete = False
            InboxMailsStatus()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            optimizeMemory()
            Dim r4 As Integer = viewInbox.FocusedRowHandle
            viewInbox.FocusedRowHandle = r4
        End Try
    End Sub

    ''' <summary>
    ''' Every toolbar's Compose lands on tab page 0. If the user is already there the fields are
    ''' left as they are, so a draft in progress survives; from any other tab the compose fields are
    ''' emptied first.
    ''' </summary>
    Private Sub BarEmailManager1_Email_ComposeMail(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEmailManager1.Email_ComposeMail, barManagerOutbox.Email_ComposeMail, barManagerSentItems.Email_ComposeMail, barManagerDeleteItems.Email_ComposeMail, BarEmailManager3.Email_ComposeMail
        If xtratabMailManagement.SelectedTabPageIndex = 0 Then
            txtTo.Focus()
            txtTo.Focus()
        Else
            xtratabMailManagement.SelectedTabPageIndex = 0
            ClearSendMail()
            txtTo.Focus()
            txtTo.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Sets the shared Delete flag so viewInbox_KeyDown acts without a key event. The reset
    ''' afterwards also covers that handler's early returns, which leave the flag set.
    ''' </summary>
    Private Sub BarEmailManager1_Email_Deleted(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEmailManager1.Email_Deleted
        Delete = True
        viewInbox_KeyDown(Nothing, Nothing)
        Delete = False
    End Sub

    ' The other folders' toolbar Delete goes through each folder's own delete, as the Delete key
    ' does; viewSentItems_KeyDown and viewDeletedItems_KeyDown read e.KeyCode before the flag.
    Private Sub barManagerOutbox_Email_Deleted(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barManagerOutbox.Email_Deleted
        ' The Outbox folder is shown in viewSent, the same grid that Forward and Reply read for
        ' the Outbox tab.
        viewSent_KeyDown(Nothing, New KeyEventArgs(Keys.Delete))
    End Sub

    Private Sub barManagerSentItems_Email_Deleted(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barManagerSentItems.Email_Deleted
        viewSentItems_KeyDown(Nothing, New KeyEventArgs(Keys.Delete))
    End Sub

    Private Sub barManagerDeleteItems_Email_Deleted(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barManagerDeleteItems.Email_Deleted
        viewDeletedItems_KeyDown(Nothing, New KeyEventArgs(Keys.Delete))
    End Sub

    ''' <summary>
    ''' Empties every compose field (recipients, subject, attachment list and HTML body) so that
    ''' Compose, Forward and Reply start from a blank message.
    ''' </summary>
    Private Sub ClearSendMail()
        txtcc.Text = ""
        txtBcc.Text = ""
        txtTo.Text = ""
        rtbsubject.Text = ""
        listviewAttachment.Items.Clear()
        HtmlEditor1.AssignHTML("")
    End Sub

    ''' <summary>
    ''' Builds a forward in the compose tab from the focused row of the grid that belongs to the
    ''' selected tab, found by its caption: Inbox reads viewInbox, Outbox reads viewSent and Sent
    ''' Items reads viewSentItems. Any exception is swallowed by the empty Catch, so a failure can
    ''' leave the compose tab partly filled.
    ''' </summary>
    Private Sub BarEmailManager1_Email_Forwarded(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEmailManager1.Email_Forwarded, barManagerOutbox.Email_Forwarded, barManagerSentItems.Email_Forwarded
        Try
            Dim i As Integer
            ' Once a branch switches to tab 0, every later pass has i above 0 and so compares
            ' unequal, which means at most one branch runs without an Exit For.
            For i = 0 To xtratabMailManagement.TabPages.Count - 1
                If xtratabMailManagement.SelectedTabPageIndex = i And xtratabMailManagement.TabPages.Item(i).Text = "Inbox" Then
                    ' An empty grid ends the command without touching the compose tab.
                    If viewInbox.RowCount <= 0 Then
                        Exit Sub
                    End If
                    ClearSendMail()
                    xtratabMailManagement.SelectedTabPageIndex = 0
                    txtTo.Text = ""
                    rtbsubject.Text = "Fwd:" & viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Subject").ToString.Trim
                    ' CType of a DBNull body throws, which ends in the empty Catch.
                    Dim Body As String = CType(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Body"), String)
                    ' The match is case-sensitive, so the note goes in only where the body has the
                    ' exact upper-case <BODY> tag; other bodies are forwarded without it.
                    Body = Body.Replace("<BODY>", "<BODY> Note:forwaded message is attached ")
                    HtmlEditor1.AssignHTML(Body)
                    HtmlEditor1.AssignHTML(Body)
                    Dim path As String = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Path").ToString.Trim
                    Dim Attachment As String = viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Attachment").ToString.Trim
                    ' Path and Attachment are parallel comma lists: entry j of Attachment gives
                    ' the name shown, and entry j of Path goes in the item's Tag. For Path
                    ' "C:\m\1.tmp,C:\m\2.tmp" and Attachment "cv.pdf,letter.doc", the list shows
                    ' cv.pdf tagged C:\m\1.tmp and letter.doc tagged C:\m\2.tmp. If Attachment has
                    ' fewer entries than Path, Resultarf(j) throws.
                    Dim arPath() As String = Split(path, ",")
                    Dim Resultarf() As String = Split(Attachment, ",")
                    Dim j As Integer
                    For j = 0 To arPath.Length - 1
                        If Trim(arPath(j).ToString) <> "" Then
                            Dim attchment1 As New FileInfo(arPath(j).ToString)
                            Dim attchment2 As New FileInfo(Resultarf(j).ToString)
                            Dim item As New ListViewItem
                            item.Text = attchment2.Name.ToString.Trim
                            item.Tag = Trim(arPath(j))
                            listviewAttachment.Items.Add(item)
                        End If
                    Next
                    txtTo_Click(Nothing, Nothing)
                ElseIf xtratabMailManagement.SelectedTabPageIndex = i And xtratabMailManagement.TabPages.Item(i).Text = "Outbox" Then
                    ' Outbox mails come from viewSent; the steps match the Inbox branch.
                    If viewSent.RowCount <= 0 Then
                        Exit Sub
                    End If
                    ClearSendMail()
                    xtratabMailManagement.SelectedTabPageIndex = 0
                    txtTo.Text = ""
                    rtbsubject.Text = "Fwd:" & viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Subject").ToString.Trim
                    Dim Body As String = CType(viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Body"), String)
                    Body = Body.Replace("<BODY>", "<BODY> Note:forwaded message is attached ")
                    HtmlEditor1.AssignHTML(Body)
                    HtmlEditor1.AssignHTML(Body)
                    Dim path As String = viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Path").ToString.Trim
                    Dim Attachment As String = viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Attachment").ToString.Trim
                    Dim arPath() As String = Split(path, ",")
                    Dim Resultarf() As String = Split(Attachment, ",")
                    Dim j As Integer
                    For j = 0 To arPath.Length - 1
                        If Trim(arPath(j).ToString) <> "" Then
                            Dim attchment1 As New FileInfo(arPath(j).ToString)
                            Dim attchment2 As New FileInfo(Resultarf(j).ToString)
                            Dim item As New ListViewItem
                            item.Text = attchment2.Name.ToString.Trim
                            item.Tag = Trim(arPath(j))
                            listviewAttachment.Items.Add(item)
                        End If
                    Next
                    txtTo_Click(Nothing, Nothing)
                ElseIf xtratabMailManagement.SelectedTabPageIndex = i And xtratabMailManagement.TabPages.Item(i).Text = "Sent Items" Then
                    If viewSentItems.RowCount <= 0 Then
                        Exit Sub
                    End If
                    ClearSendMail()
                    xtratabMailManagement.SelectedTabPageIndex = 0
                    txtTo.Text = ""
                    rtbsubject.Text = "Fwd:" & viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Subject").ToString.Trim
                    Dim Body As String = CType(viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Body"), String)
                    Body = Body.Replace("<BODY>", "<BODY> Note:forwaded message is attached ")
                    HtmlEditor1.AssignHTML(Body)
                    HtmlEditor1.AssignHTML(Body)
                    Dim path As String = viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Path").ToString.Trim
                    Dim Attachment As String = viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Attachment").ToString.Trim
                    Dim arPath() As String = Split(path, ",")
                    Dim Resultarf() As String = Split(Attachment, ",")
                    Dim j As Integer
                    For j = 0 To arPath.Length - 1
                        If Trim(arPath(j).ToString) <> "" Then
                            Dim attchment1 As New FileInfo(arPath(j).ToString)
                            Dim attchment2 As New FileInfo(Resultarf(j).ToString)
                            Dim item As New ListViewItem
                            item.Text = attchment2.Name.ToString.Trim
                            item.Tag = Trim(arPath(j))
                            listviewAttachment.Items.Add(item)
                        End If
                    Next
                    txtTo_Click(Nothing, Nothing)
                End If
            Next
            ' Tab 0 ends up selected even when no caption matched, unless an empty grid or an
            ' exception ended the command earlier.
            xtratabMailManagement.SelectedTabPageIndex = 0
        Catch ex As Exception
        Finally
            optimizeMemory()

        End Try
    End Sub

    Private Function GetEmailAddress(ByVal strEmail As String) As String
        If InStr(strEmail, "<", CompareMethod.Text) > 0 And InStr(strEmail, ">", CompareMethod.Text) > 0 Then
            Dim i As Int16
            Dim email As String = ""
            Dim OpenIndexOf As Int16 = InStr(strEmail, "<", CompareMethod.Text)
            Dim ClosedIndexOf As Int16 = InStr(strEmail, ">", CompareMethod.Text)

            ' When > comes before <, as in "a> <b", the loop runs zero times and an empty string
            ' is returned. The positions are Int16, so a bracket beyond 32767 characters throws an
            ' overflow.
            For i = OpenIndexOf To ClosedIndexOf
                If strEmail.Substring(i, 1) = ">" Then
                    Exit For
                End If
                email = email & strEmail.Substring(i, 1)
            Next
            Return email
        Else
            Return strEmail
        End If

    End Function

    ''' <summary>
    ''' Builds a reply in the compose tab from the focused row of the grid behind the selected tab,
    ''' chosen by caption as in Forward. An Inbox reply goes to the sender's address taken from
    ''' From. Outbox and Sent Items replies go back to the original To, Cc and Bcc with angle
    ''' brackets stripped. Exceptions are swallowed by the empty Catch.
    ''' </summary>
    Private Sub BarEmailManager1_Email_Reply(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEmailManager1.Email_Reply, barManagerOutbox.Email_Reply, barManagerSentItems.Email_Reply
        Try
            Dim i As Integer
            For i = 0 To xtratabMailManagement.TabPages.Count - 1
                If xtratabMailManagement.SelectedTabPageIndex = i And xtratabMailManagement.TabPages.Item(i).Text = "Inbox" Then
                    If viewInbox.RowCount <= 0 Then
                        Exit Sub
                    End If
                    ClearSendMail()
                    xtratabMailManagement.SelectedTabPageIndex = 0
                    txtTo.Text = GetEmailAddress(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "From").ToString.Trim)
                    rtbsubject.Text = "Re:" & viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Subject").ToString.Trim
                    ' From is HTML-encoded so that a value such as Name <addr> is not parsed as a
                    ' tag by the editor, and Convert.ToString turns DBNull into an empty string.
                    ' The body follows as stored, without encoding.
                    HtmlEditor1.AssignHTML("---" & System.Net.WebUtility.HtmlEncode(Convert.ToString(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "From"))) & "  wrote:" & vbCrLf & vbCrLf & viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Body"))
                    HtmlEditor1.AssignHTML("---" & System.Net.WebUtility.HtmlEncode(Convert.ToString(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "From"))) & "  wrote:" & vbCrLf & vbCrLf & viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Body"))
                    HtmlEditor1.Refresh()
                    rtbsubject.Focus()
                    ' Exit For ends the search here; the other branches rely on the switch to tab
                    ' 0 to keep later passes from matching.
                    Exit For
                ElseIf xtratabMailManagement.SelectedTabPageIndex = i And xtratabMailManagement.TabPages.Item(i).Text = "Outbox" Then
                    If viewSent.RowCount <= 0 Then
                        Exit Sub
                    End If
                    ClearSendMail()
                    xtratabMailManagement.SelectedTabPageIndex = 0
                    txtTo.Text = Replace(Replace(viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "To").ToString.Trim, "<", ""), ">", "")
                    rtbsubject.Text = "Re:" & viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Subject").ToString.Trim
                    txtcc.Text = Replace(Replace(viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Cc").ToString.Trim, "<", ""), ">", "")
                    txtBcc.Text = Replace(Replace(viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Bcc").ToString.Trim, "<", ""), ">", "")
                    ' From is inserted as stored, without the HTML encoding the Inbox branch
                    ' applies.
                    HtmlEditor1.AssignHTML("---" & viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "From") & "wrote:" & vbCrLf & vbCrLf & viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Body"))
                    HtmlEditor1.AssignHTML("---" & viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "From") & "wrote:" & vbCrLf & vbCrLf & viewSent.GetRowCellValue(viewSent.FocusedRowHandle, "Body"))
                    HtmlEditor1.Refresh()
                    rtbsubject.Focus()
                ElseIf xtratabMailManagement.SelectedTabPageIndex = i And xtratabMailManagement.TabPages.Item(i).Text = "Sent Items" Then
                    If viewSentItems.RowCount <= 0 Then
                        Exit Sub
                    End If
                    ClearSendMail()
                    xtratabMailManagement.SelectedTabPageIndex = 0
                    ' Sent Items handles recipients the same way as Outbox, reading from
                    ' viewSentItems.
                    txtTo.Text = Replace(Replace(viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "To").ToString.Trim, "<", ""), ">", "")
                    rtbsubject.Text = "Re:" & viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Subject").ToString.Trim
                    txtcc.Text = Replace(Replace(viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Cc").ToString.Trim, "<", ""), ">", "")
                    txtBcc.Text = Replace(Replace(viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Bcc").ToString.Trim, "<", ""), ">", "")
                    HtmlEditor1.AssignHTML("---" & viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "From") & " wrote:" & vbCrLf & vbCrLf & viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Body"))
                    HtmlEditor1.AssignHTML("---" & viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "From") & " wrote:" & vbCrLf & vbCrLf & viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Body"))
                    HtmlEditor1.Refresh()
                    rtbsubject.Focus()
                End If
            Next
        Catch ex As Exception

        Finally
            optimizeMemory()
        End Try
    End Sub
End Class
