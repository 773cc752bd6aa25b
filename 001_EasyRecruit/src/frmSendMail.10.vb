' Restores deleted mail, shows the Deleted Items context menu, switches mail folders when a tab
' changes, opens Inbox attachments and prints messages, all for one account whose files sit under
' Data\emailUid below the startup path. A restore reads the selected Deleted Items grid rows and
' moves each one's attachment files from the account's DeletedItems folder into the folder its
' MailStatus names. It then moves the row from the DeletedItems table of the shared data set ds1
' into the matching table and rewrites Mail.xml after each row. The two print handlers pass the
' focused row's fields to PrintHtmlSentitem, which adds a header to the HTML body, writes it to a
' temp file and prints it through a hidden Internet Explorer instance.
Imports EasyRecruit.MainModule
Imports System.Text
Imports System.IO
Imports System.Math
Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Restores every selected Deleted Items row in ascending handle order and saves the data set
    ''' and reloads the destination folder once per restored row, not once at the end.
    ''' </summary>
    Private Sub RestoreDeletedItems()
        Try
            Dim pth As String
            ' The account's Mail.xml; it is deleted and written again from ds1 after each restored
            ' row.
            Dim filestr As System.IO.FileInfo = New FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\" & "Mail.xml")

            ' With nothing selected the array is empty and the loop never runs, though ds1 is
            ' still cleared and rebuilt below.
            Dim rows As Integer() = viewDeletedItems.GetSelectedRows()
            Array.Sort(rows)
            ' ds1 is cleared and passed through each ...CrateTable helper in turn, keeping the
            ' data set each one returns; the code below looks up the tables DeletedItems, Inbox,
            ' SentItem and outbox by name in the result.
            ds1.Clear()
            ds1 = DeletedItemsCrateTable(ds1)
            ds1 = InboxCrateTable(ds1)
            ds1 = OutboxCrateTable(ds1)
            ds1 = SentItemsCrateTable(ds1)
            ' dv1 is sorted on EmailNo in each branch so Find can locate a row by its number, and
            ' rows leave the DeletedItems table through this view.
            Dim dv1 As DataView = New DataView(ds1.Tables("DeletedItems"))
            Dim i As Integer
            Dim removed As Integer = 0
            For i = 0 To rows.Length - 1 Step 1
                ' Each selected handle is shifted down by the number of earlier rows that have
                ' left the grid, as each restored row does. For example, selected handles 2 and 5
                ' are read as 2 and then 4 when the first is restored. The handles are sorted
                ' above, so they come in ascending order.
                Dim sta As String = viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), "MailStatus")
                ' Only the exact values "Inbox", "SentItem" and "Outbox" are handled; a row with
                ' any other status stays in the grid and is not counted in removed, so the handle
                ' shift for later rows still holds.
                If sta = "Inbox" Then


                    dv1.Sort = "EmailNo"
                    ' Find returns -1 when no deleted row has this EmailNo, and the branch then
                    ' does nothing for this selection.
                    Dim inx As Integer = dv1.Find(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), "EmailNo").trim)

                    If inx >= 0 Then

                        ' Path holds the attachment paths separated by commas. When it has a
                        ' comma, the last one is cut so a trailing separator yields no empty last
                        ' entry.
                        If viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")).ToString.LastIndexOf(",") >= 0 Then


                            pth = CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString.Remove(CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString.LastIndexOf(","), 1)
                            ' Every "DeletedItems" in the list becomes "Inbox", so
                            ' "...\Data\<uid>\DeletedItems\a.doc" becomes
                            ' "...\Data\<uid>\Inbox\a.doc", the copy destination below.
                            pth = pth.Replace("DeletedItems", "Inbox")
                        Else

                            pth = CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString()
                            pth = pth.Replace("DeletedItems", "Inbox")
                        End If

                        If pth.Trim <> "" Then


                            Dim ss As String()
                            ' Each piece is a destination path; its source is rebuilt from the
                            ' file name alone inside the account's DeletedItems folder, so two
                            ' attachments with the same file name share one source file.
                            ss = Split(pth, ",")

                            Dim s As Integer
                            For s = 0 To ss.Length - 1

                                Dim str As String
                                str = Replace(ss(s).ToString, ",", "")
                                If IsNothing(str) = False Then

                                    Dim Name As String = Path.GetFileName(str.Trim)

                                    Dim nx As String
                                    nx = (Application.StartupPath & "\Data\" & emailUid.Trim) & ("\DeletedItems\") & Name

                                    ' Pieces that are blank after trimming are skipped.
                                    If Trim(Replace(str.Trim, ",", "")) <> "" Then

                                        Dim att As FileInfo = New FileInfo(nx)
                                        ' A missing source file is skipped without notice, so the
                                        ' message row is still restored when its attachments are
                                        ' gone.
                                        If att.Exists = True Then


                                            ' Overwrite is on, so a file of the same name already
                                            ' in the destination is replaced. The attributes are
                                            ' reset to Normal so a read-only source can be
                                            ' deleted; if deletion still fails, the error is
                                            ' swallowed and the file stays in both folders.
                                            att.CopyTo(str, True)
                                            Try
                                                IO.File.SetAttributes(nx, IO.FileAttributes.Normal)
                                                Application.DoEvents()
                                                att.Delete()
                                            Catch ex As Exception

                                            End Try
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' The key on EmailNo and the sorted view dv4 let Find tell whether the
                        ' Inbox already holds this message number.
                        ds1.Tables("Inbox").PrimaryKey = New DataColumn() {ds1.Tables("Inbox").Columns("EmailNo")}

                        Dim dv4 As DataView = New DataView(ds1.Tables("Inbox"))

                        dv4.Sort = "EmailNo"

                        ' When the Inbox already has this EmailNo, the deleted row is not imported
                        ' but is still removed from Deleted Items below, so only the existing
                        ' Inbox row remains.
                        If dv4.Find(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), "EmailNo")) >= 0 AndAlso inx >= 0 Then


                        Else

                            ' ImportRow copies the row's values into Inbox; the original stays in
                            ' DeletedItems until it is deleted below.
                            ds1.Tables("Inbox").ImportRow(dv1(inx).Row)

                        End If

                        ds1.Tables("Inbox").AcceptChanges()

                        viewInbox.RefreshData()


                        ' Deleting by index inx is still correct here because the row's EmailNo
                        ' was not changed, so its place in the sorted view has not moved.
                        dv1.Delete(inx)
                        removed += 1
                        ds1.Tables("DeletedItems").AcceptChanges()

                        ' Mail.xml is removed and written from the whole of ds1, so each restored
                        ' row is saved before the next is handled.
                        If filestr.Exists = True Then filestr.Delete()

                        ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\" & "Mail.xml")
                        ' Reloads the Inbox display through its button handler, with no sender or
                        ' event arguments.
                        cmdInbox_Click(Nothing, Nothing)

                    End If
                ElseIf sta = "SentItem" Then

                    dv1.Sort = "EmailNo"

                    ' Same lookup as the Inbox branch; -1 skips the selection.
                    Dim inx As Integer = dv1.Find(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), "EmailNo").trim)
                    If inx >= 0 Then
                        If viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")).ToString.LastIndexOf(",") >= 0 Then
                            pth = CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString.Remove(CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString.LastIndexOf(","), 1)
                            ' Attachment destinations point into the SentItems folder.
                            pth = pth.Replace("DeletedItems", "SentItems")
                        Else
                            pth = CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString()
                            pth = pth.Replace("DeletedItems", "SentItems")
                        End If

                        If pth.Trim <> "" Then


                            Dim ss As String()
                            ss = Split(pth, ",")

                            Dim s As Integer
                            For s = 0 To ss.Length - 1

                                Dim str As String
                                str = Replace(ss(s).ToString, ",", "")
                                If IsNothing(str) = False Then

                                    Dim Name As String = Path.GetFileName(str.Trim)

                                    Dim nx As String
                                    nx = (Application.StartupPath & "\Data\" & emailUid.Trim) & ("\DeletedItems\") & Name

                                    If Trim(Replace(str.Trim, ",", "")) <> "" Then

                                        Dim att As FileInfo = New FileInfo(nx)
                                        If att.Exists = True Then


                                            att.CopyTo(str, True)
                                            Try
                                                IO.File.SetAttributes(nx, IO.FileAttributes.Normal)
                                                Application.DoEvents()
                                                att.Delete()
                                            Catch ex As Exception

                                            End Try
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' The key and the sorted view dv4 on SentItem let Find detect an EmailNo
                        ' that is already in use there.
                        ds1.Tables("SentItem").PrimaryKey = New DataColumn() {ds1.Tables("SentItem").Columns("EmailNo")}


                        Dim dv4 As DataView = New DataView(ds1.Tables("SentItem"))

                        dv4.Sort = "EmailNo"

                        ' The row is held before its EmailNo may change, because changing the sort
                        ' key reorders dv1 and dv1(inx) could then point at another row;
                        ' restoredRow stays on the edited row for the import and the delete.
                        Dim restoredRow As DataRow = dv1(inx).Row
                        ' On a clash, the deleted row takes the value GetMaxValuefromXml gives for
                        ' SentItem's EmailNo and is imported under it, rather than skipped as in
                        ' the Inbox branch.
                        If dv4.Find(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), "EmailNo")) >= 0 Then
                            If inx >= 0 Then
                                dv1(inx).BeginEdit()
                                dv1(inx)("EmailNo") = GetMaxValuefromXml("SentItem", "EmailNo")

                                dv1(inx).EndEdit()

                            End If
                        End If

                        ' The import happens in every case here, with the number changed or not.
                        ds1.Tables("SentItem").ImportRow(restoredRow)

                        ds1.Tables("SentItem").AcceptChanges()

                        viewSent.RefreshData()


                        ' Delete only marks the row; the AcceptChanges call on DeletedItems is
                        ' what removes it from the table.
                        restoredRow.Delete()
                        removed += 1
                        ds1.Tables("DeletedItems").AcceptChanges()

                        If filestr.Exists = True Then filestr.Delete()


                        ' Saved per row as in the Inbox branch.
                        ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\" & "Mail.xml")


                        ' Reloads the Sent Items display.
                        cmdSentItems_Click(Nothing, Nothing)
                    End If


                ElseIf sta = "Outbox" Then

                    dv1.Sort = "EmailNo"
                    Dim inx As Integer = dv1.Find(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), "EmailNo").trim)

                    If inx >= 0 Then

                        If viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")).ToString.LastIndexOf(",") >= 0 Then
                            pth = CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString.Remove(CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString.LastIndexOf(","), 1)
                            ' Attachment destinations point into the Outbox folder.
                            pth = pth.Replace("DeletedItems", "Outbox")
                        Else
                            pth = CType(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), viewDeletedItems.Columns("Path")), String).ToString()
                            pth = pth.Replace("DeletedItems", "Outbox")
                        End If


                        If pth.Trim <> "" Then


                            Dim ss As String()
                            ss = Split(pth, ",")

                            Dim s As Integer
                            For s = 0 To ss.Length - 1

                                Dim str As String
                                str = Replace(ss(s).ToString, ",", "")
                                If IsNothing(str) = False Then

                                    Dim Name As String = Path.GetFileName(str.Trim)

                                    Dim nx As String
                                    nx = (Application.StartupPath & "\Data\" & emailUid.Trim) & ("\DeletedItems\") & Name

                                    If Trim(Replace(str.Trim, ",", "")) <> "" Then

                                        Dim att As FileInfo = New FileInfo(nx)
                                        If att.Exists = True Then
                                            att.CopyTo(str, True)
                                            Try
                                                IO.File.SetAttributes(nx, IO.FileAttributes.Normal)
                                                Application.DoEvents()
                                                att.Delete()
                                            Catch ex As Exception

                                            End Try
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' The key and sorted view dv4 on outbox detect an EmailNo already in use
                        ' there.
                        ds1.Tables("outbox").PrimaryKey = New DataColumn() {ds1.Tables("outbox").Columns("EmailNo")}


                        Dim dv4 As DataView = New DataView(ds1.Tables("outbox"))

                        dv4.Sort = "EmailNo"

                        ' Held before a possible renumber, for the same reason as in the SentItem
                        ' branch.
                        Dim restoredRow As DataRow = dv1(inx).Row
                        ' On a clash, the deleted row takes the value GetMaxValuefromXml gives for
                        ' outbox's EmailNo before it is imported.
                        If dv4.Find(viewDeletedItems.GetRowCellValue(Val(rows(i) - removed), "EmailNo")) >= 0 Then
                            If inx >= 0 Then

                                dv1(inx).BeginEdit()
                                dv1(inx)("EmailNo") = GetMaxValuefromXml("outbox", "EmailNo")
                                dv1(inx).EndEdit()
                            End If
                        End If
                        ' As in the SentItem branch, the row is imported whether or not it was
                        ' renumbered.
                        ds1.Tables("outbox").ImportRow(restoredRow)

                        ds1.Tables("outbox").AcceptChanges()

                        viewSent.RefreshData()


                        ' The row is marked deleted here and leaves the DeletedItems table on the
                        ' next AcceptChanges.
                        restoredRow.Delete()
                        removed += 1
                        ds1.Tables("DeletedItems").AcceptChanges()

                        If filestr.Exists = True Then filestr.Delete()


                        ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\" & "Mail.xml")

                        ' Reloads the Outbox display through its button handler.
                        cmbOutbox_Click(Nothing, Nothing)

                    End If

                End If

            Next

        Catch ex As Exception
            ' An exception ends the loop, so the rest of the selection is not restored, while rows
            ' already handled stay saved in Mail.xml.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            ' Runs after success and after failure alike.
            Call optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the restore popup when a data row is right-clicked.
    ''' </summary>
    Private Sub viewDeletedItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewDeletedItems.MouseUp
        Try
            Dim hitInfo As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            hitInfo = Me.viewDeletedItems.CalcHitInfo(New System.Drawing.Point(e.X, e.Y))

            ' Negative handles, which are not data rows, are ignored.
            If (hitInfo.RowHandle >= 0) Then
                ' Only a click on a cell or on the row indicator counts; other parts of a row do
                ' not open the menu.
                If hitInfo.HitTest.ToString = "RowCell" Or hitInfo.HitTest.ToString = "RowIndicator" Then
                    If e.Button = Windows.Forms.MouseButtons.Right Then

                        ' MousePosition is the cursor in screen coordinates, so the menu opens
                        ' where the click happened.
                        popupRestoreDeleted.ShowPopup(MousePosition)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Restores whatever rows are selected when the item is clicked.
    ''' </summary>
    Private Sub barcmdRestore_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barcmdRestore.ItemClick
        Me.RestoreDeletedItems()
    End Sub
    Private Sub viewDeletedItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewDeletedItems.MouseDown

    End Sub
    Private Sub viewDeletedItems_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewDeletedItems.MouseMove

    End Sub
    Private Sub navBarControl1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles navBarControl1.DragEnter
        Try
            ' Any data dragged over the navigation bar gets the copy cursor; nothing here checks
            ' its format.
            e.Effect = DragDropEffects.Copy
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Tab page indexes are tied to navigation links: 2 is Inbox and link 0, 3 is Outbox and link
    ''' 1, 4 is Sent Items and link 2, 5 is Deleted Items and link 3, and 0 starts composing. Any
    ''' other index does nothing, so the tab order and the link order must keep these numbers.
    ''' </summary>
    Private Sub xtratabMailManagement_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtratabMailManagement.SelectedPageChanged
        If xtratabMailManagement.SelectedTabPageIndex = 4 Then
            Me.cmdSentItems_Click(Nothing, Nothing)
            Me.navBarControl1.Groups(0).SelectedLinkIndex = 2
        End If
        If xtratabMailManagement.SelectedTabPageIndex = 5 Then
            Me.cmdDeletedItems_Click(Nothing, Nothing)
            Me.navBarControl1.Groups(0).SelectedLinkIndex = 3
        End If
        If xtratabMailManagement.SelectedTabPageIndex = 2 Then
            Me.cmdInbox_Click(Nothing, Nothing)
            Me.navBarControl1.Groups(0).SelectedLinkIndex = 0
        End If
        If xtratabMailManagement.SelectedTabPageIndex = 3 Then
            Me.cmbOutbox_Click(Nothing, Nothing)
            Me.navBarControl1.Groups(0).SelectedLinkIndex = 1
        End If
        If xtratabMailManagement.SelectedTabPageIndex = 0 Then
            Me.BarEmailManager1_Email_ComposeMail(Nothing, Nothing)

        End If

    End Sub
    Private Sub listAttachmentInbox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listAttachmentInbox.DoubleClick
        Try
            ' SelectedIndex is -1 when no attachment is selected.
            If listAttachmentInbox.SelectedIndex >= 0 Then
                ' htbleValues maps a list index to the attachment's file path, so its keys must
                ' stay in step with the list order. The desktop opens the file in its program.
                Dim prcs As Process = ShellOpen(htbleValues(listAttachmentInbox.SelectedIndex))
                ' The handle is released at once, so this control is not held while the opened
                ' program runs. Any error here, including a missing file, is swallowed.
                prcs.Dispose()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTo.Click
        txtTo.Focus()
    End Sub
    Private Sub barManagerSentItems_Email_Print(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barManagerSentItems.Email_Print
        ' A negative handle means no data row has focus, so nothing is printed.
        If viewSentItems.FocusedRowHandle < 0 Then Exit Sub
        ' The focused Sent Items row's Body, To, Cc, From, Attachment, Time and Subject are passed
        ' in PrintHtmlSentitem's parameter order; angle brackets are removed from Cc and From
        ' only.
        PrintHtmlSentitem(viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Body"), viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "To"), Replace(Replace(CStr(viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "Cc")), "<", ""), ">", ""), Replace(Replace(CStr(viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, "From")), "<", ""), ">", ""), viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, viewSentItems.Columns("Attachment")), viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, viewSentItems.Columns("Time")), viewSentItems.GetRowCellValue(viewSentItems.FocusedRowHandle, viewSentItems.Columns("Subject")))
    End Sub
    Private Sub BarEmailManager1_Email_Print(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEmailManager1.Email_Print
        ' Inbox From and Cc carry "Name <addr>"; the brackets are dropped so the page shows the address.
        If viewInbox.FocusedRowHandle < 0 Then Exit Sub
        ' The Inbox uses the same printer as Sent Items, so its Time value is printed under the
        ' "Sent Date" label.
        PrintHtmlSentitem(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Body"), viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "To"), Replace(Replace(CStr(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "Cc")), "<", ""), ">", ""), Replace(Replace(CStr(viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, "From")), "<", ""), ">", ""), viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, viewInbox.Columns("Attachment")), viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, viewInbox.Columns("Time")), viewInbox.GetRowCellValue(viewInbox.FocusedRowHandle, viewInbox.Columns("Subject")))
    End Sub
    ''' <summary>
    ''' Builds a printable page from a message body and its header fields and prints it without a
    ''' dialog; any failure is swallowed, so a failed print shows no message.
    ''' </summary>
    Private Sub PrintHtmlSentitem(ByVal Body As String, ByVal ToAddr As String, ByVal Cc As String, ByVal From As String, ByVal Attachment As String, ByVal Time As String, ByVal subject As String)
        Try
            Dim tempPath As String
            tempPath = System.IO.Path.GetTempPath
            ' Every print reuses the same test.html in the temp folder, replacing the previous
            ' one.
            tempPath = tempPath & "test.html"
            Dim HTMLtext As String

            HTMLtext = Body

            If IO.File.Exists(tempPath) = True Then

                IO.File.Delete(tempPath)

                Application.DoEvents()
            End If


            Try
                ' The match ignores case but needs the exact six characters "<body>". For
                ' "<html><body>Hi" the tag starts at 6, so the header goes in at 12, just before
                ' "Hi".
                If HTMLtext.ToUpper.IndexOf("<Body>".ToUpper) >= 0 Then
                    HTMLtext = HTMLtext.Insert(HTMLtext.ToUpper.IndexOf("<Body>".ToUpper) + 6, "<br><SPAN style='FONT-SIZE: 10pt;Font(FAMILY) 'Trebuchet MS'; mso-bidi-font-family: Arial><B>From:</B>" & From & "</SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>To:</b> " & ToAddr & "  </SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>Cc:</b>" & Cc & "</SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>Sent Date:</B>" & Time & "</SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>Subject:</B>" & subject & " </SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>Attachments:</b>" & Attachment & "</SPAN><BR><BR><HR>")

                Else
                    ' A body without a bare "<body>" tag, including one whose tag has attributes,
                    ' gets the header as its own complete HTML block placed before the whole body.
                    HTMLtext = HTMLtext.Insert(0, "<HTML><Body><br><SPAN style='FONT-SIZE: 10pt;Font(FAMILY) 'Trebuchet MS'; mso-bidi-font-family: Arial><B>From:</B>" & From & "</SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>To:</b> " & ToAddr & "  </SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>Cc:</b>" & Cc & "</SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>Sent Date:</B>" & Time & "</SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>Subject:</B>" & subject & " </SPAN><BR><SPAN style='FONT-SIZE: 10pt; FONT-FAMILY: 'Trebuchet MS'; mso-bidi-font-family: Arial'><B>Attachments:</b>" & Attachment & "</SPAN><BR><BR><HR></Body></HTML>")
                End If
            Catch

            End Try


            ' UTF-8 with a byte order mark keeps characters above 127 intact in the printed
            ' copy.
            Dim i As Encoding = New UTF8Encoding(True)

            Dim str() As Byte

            ' GetBytes adds no byte order mark, so the preamble is written on its own first.
            str = i.GetBytes(HTMLtext)

            Dim fs As FileStream

            ' FileMode.Create makes a new file or truncates an existing one.
            fs = New FileStream(tempPath, FileMode.Create, FileAccess.Write)

            fs.Write(i.GetPreamble(), 0, i.GetPreamble().Length)

            fs.Write(str, 0, str.Length)

            fs.Close()
            Application.DoEvents()

            Dim ie As SHDocVw.InternetExplorer
            ' The browser is created by late-bound COM, which needs Internet Explorer registered
            ' on the machine.
            ie = CreateObject("InternetExplorer.Application")

            ie.MenuBar = False

            ie.ToolBar = 0

            ie.StatusBar = False

            ' The window stays hidden, so the user sees only the print.
            ie.Visible = False

            ie.Navigate(tempPath)
            Application.DoEvents()

            ' Spins until the page has loaded, since printing earlier could print a blank or
            ' partial page.
            While ie.Busy

            End While
            Application.DoEvents()
            Application.DoEvents()

            Try
                ' DONTPROMPTUSER sends the page to the default printer with no dialog; a print
                ' error is swallowed.
                ie.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER)
            Catch ex As Exception


            End Try

            ' Waits again while the browser is busy after the print command, before the instance
            ' is closed.
            While ie.Busy
            End While

            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()

            ' Closes the hidden browser; the temp file stays on disk until the next print replaces
            ' it.
            ie.Quit()
            optimizeMemory()
        Catch ex As Exception

        End Try
    End Sub
End Class
