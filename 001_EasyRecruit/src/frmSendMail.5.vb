' Sends queued Outbox mail over SMTP with the LumiSoft client, then files each sent message as a
' Sent Items row and moves Sent Items rows into Deleted Items. All three folders live as tables of
' the shared DataSet ds1, which is saved whole to Data\<emailUid>\Mail.xml under the startup
' folder. Attachment paths are kept in each row's Path cell as comma-terminated lists, and the
' files themselves are moved between per-folder subfolders as rows change folder.
' GetMaxValuefromXml numbers new rows from the saved file rather than from ds1, so the file must
' be written after each row is added.
Imports LumiSoft.Net
Imports LumiSoft.Net.SMTP
Imports LumiSoft.Net.SMTP.Client
Imports LumiSoft.Net.IMAP
Imports LumiSoft.Net.IMAP.Client
Imports LumiSoft.Net.Mime
Imports LumiSoft.Net.POP3
Imports LumiSoft.Net.POP3.Client

Imports LumiSoft.Net.AUTH
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl



    ''' <summary>
    ''' Sends every Outbox row as its own message, moves its attachment files into the SentItems
    ''' folder, adds a SentItem row, deletes the Outbox row and saves Mail.xml. The file is saved
    ''' once per message, so an error stops the run with earlier messages already filed and later
    ''' ones still queued.
    ''' </summary>
    Private Sub SendOutboxMail()

        Try

            ' dash holds the To addresses, cc and bcc the Cc and Bcc addresses; cc and bcc are
            ' reset to Nothing for each message, and Nothing marks an empty list in the send
            ' branches below.
            Dim dash, bcc, cc As String()

            ' An empty Outbox grid returns at once, and the Finally block below still runs.
            If viewSent.RowCount <= 0 Then
                Exit Sub
            End If
            Dim tcount As Integer
            tcount = viewSent.RowCount - 1


            navBarControl1.Groups(0).SelectedLinkIndex = 1


            Dim i As Integer
            ' The loop below sends every row in the grid, not only the ones the user selected;
            ' this loop just marks them all as selected.
            For i = 0 To tcount
                viewSent.SelectRow(i)
            Next
            For j As Integer = 0 To tcount
                cc = Nothing
                bcc = Nothing
                Dim ts As String = ""
                ' Rows are read from the last index down, so the rows still to be sent sit at
                ' lower indices, which removing the current row does not move.
                ts = viewSent.GetRowCellValue(tcount - j, "To").ToString()
                ' Split keeps empty entries, so "a@x, b@y," gives three entries with the last one
                ' empty. Empty entries are dropped after trimming.
                dash = Split(ts, ",", , 0)
                For k As Integer = 0 To dash.Length - 1

                    dash(k) = dash(k).Trim()
                Next k
                dash = Array.FindAll(dash, Function(s) s <> "")
                If (Replace(viewSent.GetRowCellValue(tcount - j, "Cc").trim(), ",", "") <> "") Then
                    ts = ""
                    ts = viewSent.GetRowCellValue(tcount - j, "Cc").ToString()
                    cc = Split(ts, ",", , 0)
                End If

                If IsNothing(cc) = False Then
                    For l As Integer = 0 To cc.Length - 1
                        If cc(l).Trim <> "" Then
                            cc(l) = cc(l).Trim()
                        End If

                    Next l
                    cc = Array.FindAll(cc, Function(s) s.Trim() <> "")
                    If cc.Length = 0 Then cc = Nothing
                End If
                If (Replace(viewSent.GetRowCellValue(tcount - j, "Bcc").trim(), ",", "") <> "") Then
                    ts = ""
                    ts = viewSent.GetRowCellValue(tcount - j, "Bcc").ToString()
                    bcc = Split(ts, ",", , 0)
                End If
                If IsNothing(bcc) = False Then
                    For l As Integer = 0 To bcc.Length - 1

                        bcc(l) = bcc(l).Trim()


                    Next l
                    bcc = Array.FindAll(bcc, Function(s) s <> "")
                    If bcc.Length = 0 Then bcc = Nothing
                End If
                ' The message is multipart/mixed, with the HTML body as the first child part and
                ' one part for each attachment after it; From and the SMTP sender are both
                ' emailUid.
                Dim mimeMessage As New LumiSoft.Net.Mime.Mime
                mimeMessage.MainEntity.From = New AddressList()
                mimeMessage.MainEntity.From.Add(New MailboxAddress(emailUid))
                mimeMessage.MainEntity.To = New AddressList()
                For k As Integer = 0 To dash.Length - 1
                    mimeMessage.MainEntity.To.Add(New MailboxAddress(dash(k)))
                Next
                mimeMessage.MainEntity.Subject = CType(viewSent.GetRowCellValue(tcount - j, "Subject"), String)
                If (IsNothing(cc) = False) Then
                    If cc.Length > 0 Then
                        mimeMessage.MainEntity.Cc = New AddressList()
                        For k As Integer = 0 To cc.Length - 1
                            mimeMessage.MainEntity.Cc.Add(New MailboxAddress(cc(k)))
                        Next k
                    End If
                End If
                ' Bcc recipients are reached through the SMTP envelope only, so no Bcc header is
                ' written into the message.
                mimeMessage.MainEntity.ContentType = MediaType_enum.Multipart_mixed

                'Create text body.
                Dim body As MimeEntity = mimeMessage.MainEntity.ChildEntities.Add()
                ' The body text is sent as HTML with quoted-printable transfer encoding, so long
                ' lines and non-ASCII characters survive transport.
                body.ContentType = MediaType_enum.Text_html
                body.ContentTransferEncoding = ContentTransferEncoding_enum.QuotedPrintable

                body.DataText = CType(viewSent.GetRowCellValue(tcount - j, "Body"), String)

                ' Path holds a list of file paths, each followed by a comma. The last comma is
                ' removed before splitting, so "C:\a.pdf,C:\b.doc," becomes "C:\a.pdf,C:\b.doc"
                ' and gives two entries. A non-empty Path with no comma makes Remove throw, and
                ' the inner handler ends the run.
                If viewSent.GetRowCellValue(tcount - j, "Path").trim() <> "" Then
                    Dim fileName As String = viewSent.GetRowCellValue(tcount - j, "Path").ToString.Remove(viewSent.GetRowCellValue(tcount - j, "Path").ToString.LastIndexOf(","), 1)
                    Dim temp1 As String()
                    temp1 = Split(fileName, ",", , 0)
                    For k As Integer = 0 To temp1.Length - 1
                        If temp1(k).Trim() <> "" Then


                            temp1(k) = Replace(temp1(k), ",", "").Trim()


                            Dim attachments As MimeEntity = mimeMessage.MainEntity.ChildEntities.Add()
                            attachments.ContentType = MediaType_enum.Application_octet_stream
                            attachments.ContentDisposition = ContentDisposition_enum.Attachment
                            attachments.ContentTransferEncoding = ContentTransferEncoding_enum.Base64

                            ' Only the file name part goes into the header, so "C:\cv\a.pdf" is
                            ' attached as "a.pdf".
                            attachments.ContentDisposition_FileName = System.IO.Path.GetFileName(Replace(temp1(k).ToString(), ",", "").Trim())
                            'Load attachment file.
                            Dim fl As New FileInfo(temp1(k))
                            ' Only existing files are read; for a missing path the part keeps its
                            ' headers and gets no file data.
                            If fl.Exists Then
                                Application.DoEvents()
                                attachments.DataFromFile(temp1(k))
                            End If
                        End If
                    Next k
                End If
                Application.DoEvents()
                mimeMessage.MainEntity.ContentType = MediaType_enum.Multipart_mixed

                'Connection to SMTP server.
                Dim smtp As New SMTP_Client()
                ' When DNSSERVER is set, it becomes the client's only DNS server.
                If (IsNothing(DNSSERVER) = False) Then
                    smtp.DnsServers = New String() {DNSSERVER.Trim()}
                End If
                smtp.SmartHost = smtpServ
                ' Val returns 0 for a port string that does not start with a number.
                smtp.Port = Val(SMTPPORT)
                ' Values of UseSmarthost other than 0 and 1 leave the client's own default in
                ' place.
                If UseSmarthost = 0 Then
                    smtp.UseSmartHost = False
                ElseIf UseSmarthost = 1 Then
                    smtp.UseSmartHost = True
                End If
                Application.DoEvents()
                Try
                    ' Exactly one of the four branches below matches a message, depending on
                    ' whether cc and bcc are Nothing. Each matching branch calls Send once for
                    ' each address list, using the same message bytes. VB's And does not
                    ' short-circuit, so every Send in a branch runs even when an earlier one
                    ' returns False. Any False shows message A140 and ends the run, leaving this
                    ' message in the Outbox.
                    If dash.Length > 0 And IsNothing(cc) = True And IsNothing(bcc) = True Then
                        ' Each Send call gets its own MemoryStream built from ToByteData, so no
                        ' call reads from a stream that another call has already used up.
                        If smtp.Send(dash, emailUid.Trim(), New System.IO.MemoryStream(mimeMessage.ToByteData())) Then

                        Else
                            MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                            Exit Sub
                        End If
                    End If
                    If IsNothing(cc) = False Then
                        If dash.Length > 0 And cc.Length > 0 And IsNothing(bcc) = True Then
                            If smtp.Send(dash, emailUid.Trim(), New System.IO.MemoryStream(mimeMessage.ToByteData())) And smtp.Send(cc, emailUid.Trim(), New System.IO.MemoryStream(mimeMessage.ToByteData())) Then

                            Else
                                MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                                Exit Sub
                            End If
                        End If
                    End If
                    If IsNothing(bcc) = False Then
                        If dash.Length > 0 And IsNothing(cc) = True And bcc.Length > 0 Then
                            If smtp.Send(dash, emailUid.Trim(), New System.IO.MemoryStream(mimeMessage.ToByteData())) And smtp.Send(bcc, emailUid.Trim(), New System.IO.MemoryStream(mimeMessage.ToByteData())) Then

                            Else
                                MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                                Exit Sub
                            End If
                        End If
                    End If
                    If IsNothing(bcc) = False And IsNothing(cc) = False Then
                        If dash.Length > 0 And cc.Length > 0 And bcc.Length > 0 Then
                            If smtp.Send(dash, emailUid.Trim(), New System.IO.MemoryStream(mimeMessage.ToByteData())) And smtp.Send(cc, emailUid.Trim(), New System.IO.MemoryStream(mimeMessage.ToByteData())) And smtp.Send(bcc, emailUid.Trim(), New System.IO.MemoryStream(mimeMessage.ToByteData())) Then

                            Else
                                MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                                Exit Sub
                            End If
                        End If
                    End If

                    Application.DoEvents()
                    ' After a successful send, each attachment file is copied into
                    ' Data\<emailUid>\SentItems, overwriting a file of the same name. The original
                    ' is then deleted. Files from different folders that share a name therefore
                    ' end up as one copy.
                    If viewSent.GetRowCellValue(tcount - j, "Path").trim <> "" Then
                        Dim FullP As String
                        FullP = viewSent.GetRowCellValue(tcount - j, "Path").ToString.Remove(viewSent.GetRowCellValue(tcount - j, "Path").ToString().LastIndexOf(","), 1)
                        Dim temp As String()
                        temp = Split(FullP, ",", , 0)
                        For k As Integer = 0 To temp.Length - 1
                            If Replace(temp(k).ToString(), ",", "").Trim() <> "" Then
                                temp(k) = Replace(temp(k), ",", "").Trim()


                                Dim f As New FileInfo(temp(k))

                                Dim sentItemFile As String = Application.StartupPath + "\Data\" + emailUid.Trim() + "\" + "SentItems" + "\" + f.Name
                                If f.Exists Then
                                    f.CopyTo(sentItemFile, True)
                                    Application.DoEvents()
                                    Dim tun As String = Application.StartupPath + "\Data\" + emailUid.Trim() + "\" + "Outbox" + "\" + f.Name
                                    Dim ft As New FileInfo(temp(k))

                                    If ft.Exists Then
                                        Try
                                            Application.DoEvents()
                                            ' The attributes are reset to Normal first so that a
                                            ' read-only file can still be deleted. Any failure to
                                            ' delete is ignored, and the copy already made stays
                                            ' in place.
                                            File.SetAttributes(temp(k), FileAttributes.Normal)
                                            ft.Delete()
                                            Application.DoEvents()
                                        Catch ex As Exception
                                        End Try

                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' SentItemsCrateTable is called once, before the first SentItem row is added
                    ' in this run, and its result replaces ds1.
                    If j = 0 Then
                        ds1 = SentItemsCrateTable(ds1)
                    End If
                    Dim dr As DataRow = ds1.Tables("SentItem").NewRow()
                    dr("EmailNo") = GetMaxValuefromXml("SentItem", "EmailNo")
                    dr("From") = emailusername
                    dr("To") = viewSent.GetRowCellValue(tcount - j, "To")
                    dr("Cc") = viewSent.GetRowCellValue(tcount - j, "Cc")
                    dr("Bcc") = viewSent.GetRowCellValue(tcount - j, "Bcc")
                    dr("Subject") = viewSent.GetRowCellValue(tcount - j, "Subject")
                    dr("Body") = viewSent.GetRowCellValue(tcount - j, "Body")
                    dr("Time") = ""
                    dr("AttachmentRename") = viewSent.GetRowCellValue(tcount - j, "AttachmentRename")
                    dr("Attachment") = viewSent.GetRowCellValue(tcount - j, "Attachment")
                    ' AttachFlag is copied only when the SentItem table has that column.
                    If ds1.Tables("SentItem").Columns.Contains("AttachFlag") Then
                        dr("AttachFlag") = viewSent.GetRowCellValue(tcount - j, "AttachFlag")
                    End If
                    Dim temp2 As String = ""
                    ' The new Path lists the SentItems copies in reverse order and keeps a
                    ' trailing comma. For sources a.pdf then b.doc it becomes
                    ' "...\SentItems\b.doc,...\SentItems\a.pdf,", which matches the
                    ' comma-terminated form that the Path parsing here and in the Sent Items
                    ' delete handler expects.
                    If viewSent.GetRowCellValue(tcount - j, "Path").Trim() <> "" Then
                        Dim path1 As String = ""
                        Dim temp3 As String = ""
                        Dim FullP As String = viewSent.GetRowCellValue(tcount - j, "Path").ToString.Remove(viewSent.GetRowCellValue(tcount - j, "Path").ToString.LastIndexOf(","), 1)
                        Dim tempin As String() = Split(FullP, ",", , 0)

                        For l As Integer = 0 To tempin.Length - 1
                            If tempin(l).Trim <> "" Then
                                Dim FI As New FileInfo(tempin(l).Trim())
                                Dim ro As String = Application.StartupPath + "\Data\" + emailUid.Trim() + "\" + "SentItems" + "\" + FI.Name
                                temp2 = Trim(ro) + "," + temp2.Trim()
                            End If
                        Next l
                    End If
                    dr("Flag") = "0"
                    dr("Path") = temp2

                    dr("Time") = Now.ToString
                    dr("MailStatus") = "SentItem"
                    ds1.Tables("SentItem").Rows.Add(dr)


                    ' Rows.Find needs a primary key, so EmailNo is set as the Outbox key first. If
                    ' the key is not found, Find returns Nothing, Delete throws, and the inner
                    ' handler ends the run after the message has already been sent.
                    ds1.Tables("Outbox").PrimaryKey = New DataColumn() {ds1.Tables("Outbox").Columns("EmailNo")}

                    ds1.Tables("Outbox").Rows.Find(viewSent.GetRowCellValue(tcount - j, "EmailNo")).Delete()
                    viewSent.RefreshData()
                    ' AcceptChanges commits the new SentItem row and the Outbox removal before the
                    ' whole DataSet is written out as Mail.xml.
                    ds1.AcceptChanges()
                    ds1.WriteXml(Application.StartupPath + "\Data\" + emailUid.Trim() + "\" & "Mail.xml")
                    cmbOutbox_Click(Nothing, Nothing)
                Catch ex As Exception
                    ' Any failure while sending or filing one message ends the whole run after
                    ' showing the error. Messages handled before it stay moved and saved.
                    MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End Try

            Next j

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Mainfrm.Enabled = True
        Finally
            ' Finally also runs on each Exit Sub inside the Try, so optimizeMemory runs however
            ' the method ends. Mainfrm is re-enabled only in the outer handler.
            optimizeMemory()
        End Try
    End Sub




    ''' <summary>
    ''' Handles both send buttons. The main form is disabled and then enabled again straight away,
    ''' so it stays enabled while SendgeneralMail runs. On an exception the form is re-enabled and
    ''' activated, and no message is shown.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click, btnsend1.Click
        Try

            Mainfrm.Enabled = False
            Mainfrm.Enabled = True
            SendgeneralMail()
        Catch ex As Exception
            Mainfrm.Enabled = True
            Mainfrm.Activate()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the next free number for Field in table tb, read fresh from Mail.xml on each call.
    ''' It returns 0 when the file does not exist, 1 when the file has no such table, and otherwise
    ''' the highest value plus one.
    ''' </summary>
    Private Function GetMaxValuefromXml(ByVal tb As String, ByVal Field As String) As Integer
        Dim Ds As DataSet
        Dim dv As DataView

        Ds = New DataSet
        Dim fi As New FileInfo(Application.StartupPath + "\Data\" + emailUid.Trim() + "\" + "Mail.xml")

        If fi.Exists = True Then

            Ds.ReadXml(Application.StartupPath + "\Data\" + emailUid.Trim() + "\" + "Mail.xml")

            If Ds.Tables.Contains(tb) = True Then
                dv = New DataView(Ds.Tables(tb))
                dv.Sort = Field.Trim() + " " + "DESC"
                ' The highest numeric value over all rows is used, whatever their order, so if
                ' the highest holds 7 the result is 8. Non-numeric values count as 0, and a
                ' table with no rows gives 1.
                Dim maxNo As Double = 0
                For Each r As DataRow In dv.Table.Rows
                    If Val(r.Item(Field.Trim())) > maxNo Then maxNo = Val(r.Item(Field.Trim()))
                Next
                Return maxNo + 1

            Else
                Return 1
            End If

        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Moves the selected Sent Items rows to Deleted Items when the Delete key is pressed or when
    ''' the shared Delete flag has been set elsewhere. Attachment files move from the SentItems
    ''' folder to the DeletedItems folder, rows move between the two tables, and Mail.xml is
    ''' rewritten.
    ''' </summary>
    Private Sub viewSentItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles viewSentItems.KeyDown
        If viewSentItems.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        If viewSentItems.GetSelectedRows.Length <= 0 Then Exit Sub

        Try

            ' VB's Or evaluates both sides, and either one is enough to run the move.
            If e.KeyCode = Keys.Delete Or Delete = True Then

                Dim f1 As New FileInfo(Application.StartupPath + "\Data\" + emailUid.Trim() + "\" + "Mail.xml")


                Dim row As Integer = viewSentItems.FocusedRowHandle
                Dim sel As Integer() = viewSentItems.GetSelectedRows
                For i As Integer = 0 To sel.Length - 1
                    ' Each Path entry is a full file path. The trailing comma leaves an empty last
                    ' entry, which the test below skips.
                    Dim str As String = viewSentItems.GetRowCellValue(Val(sel.GetValue(i)), viewSentItems.Columns("Path")).ToString


                    If str.Trim() <> "" Then
                        Dim strAttachment As String()
                        strAttachment = Split(str, ",", , 0)
                        For j As Integer = 0 To strAttachment.Length - 1
                            Dim s1 As String = strAttachment(j).ToString()
                            If Trim(Replace(s1.Trim(), ",", "")) <> "" Then
                                Dim fc As New FileInfo(s1)
                                ' Each file is copied into DeletedItems under its own name,
                                ' overwriting any file already there. The source is then deleted,
                                ' and a failed delete is ignored.
                                Dim add1 As String = Application.StartupPath + "\Data\" + emailUid.Trim() + "\" + "DeletedItems" + "\" + fc.Name

                                If fc.Exists = True Then
                                    fc.CopyTo(add1, True)
                                    Try
                                        File.SetAttributes(s1, FileAttributes.Normal)
                                        Application.DoEvents()
                                        fc.Delete()
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If
                        Next
                    End If


                Next
                ' ds1.Clear empties every table in ds1, so the rows found below are the ones
                ' present after SentItemsCrateTable returns.
                ds1 = DeletedItemsCrateTable(ds1)
                ds1.Clear()

                ds1 = SentItemsCrateTable(ds1)
                Dim v As New DataView(ds1.Tables("SentItem"))
                v.Sort = "EmailNo"

                ' Rows.Find needs this primary key; a missing EmailNo makes Find return Nothing,
                ' and the handler below reports the error.
                ds1.Tables("SentItem").PrimaryKey = New DataColumn() {ds1.Tables("SentItem").Columns("EmailNo")}
                For i As Integer = 0 To sel.Length - 1

                    ' Each deleted grid row moves the ones after it up by one, so the i-th
                    ' selected handle is reduced by i. With handles 2 and 5 selected, handle 2 is
                    ' removed first, and the former row 5 is then read at 4. This holds when the
                    ' selected handles come in ascending order.
                    ds1.Tables("DeletedItems").ImportRow(ds1.Tables("SentItem").Rows.Find(viewSentItems.GetRowCellValue(Val(sel(i) - i), "EmailNo")))
                    Dim rowIndex As Object
                    rowIndex = ds1.Tables("DeletedItems").Rows.Count - 1
                    ' In the row just imported, the column at index 9 has every "SentItems"
                    ' replaced by "DeletedItems". This matches the folder the files were moved to
                    ' above.
                    ds1.Tables("DeletedItems").Rows(rowIndex).Item(9) = ds1.Tables("DeletedItems").Rows(rowIndex).Item(9).ToString.Replace("SentItems", "DeletedItems")
                    ds1.Tables("SentItem").Rows.Find(viewSentItems.GetRowCellValue(Val(sel(i) - i), "EmailNo")).Delete()
                    viewSentItems.DeleteRow(Val(sel(i) - i))


                Next
                ds1.Tables("SentItem").AcceptChanges()
                viewSentItems.RefreshData()
                ds1.Tables("DeletedItems").AcceptChanges()
                ' Mail.xml is removed and then written again from all of ds1, which includes the
                ' SentItem and DeletedItems changes committed just before.
                If f1.Exists = True Then
                    f1.Delete()
                End If
                ds1.WriteXml(Application.StartupPath + "\Data\" + emailUid.Trim() + "\" & "Mail.xml")
                cmdSentItems_Click(Nothing, Nothing)
                ' The flag is reset here when the whole move succeeds, and by the handler below
                ' when it fails.
                Delete = False
            End If


        Catch ex As Exception
            Delete = False
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Sub
    ''' <summary>
    ''' Sets a grid view up as a read-only, multi-select list that can be sorted but not filtered,
    ''' grouped or reordered, with no group panel, row indicator or detail buttons.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = True
        GView.OptionsSelection.EnableAppearanceFocusedCell = False

        GView.OptionsSelection.EnableAppearanceFocusedRow = True
        GView.OptionsView.ColumnAutoWidth = True
        GView.OptionsBehavior.Editable = False
        GView.OptionsView.ShowDetailButtons = False
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsSelection.MultiSelect = True
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False

    End Sub
    ''' <summary>
    ''' Shows Deleted Items on tab page 5. If Mail.xml is missing, it only switches the tab. If the
    ''' table has no rows, it also calls InboxMailsStatus and leaves the grid bound as before.
    ''' </summary>
    Private Sub cmdDeletedItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New FileInfo(Application.StartupPath + "\Data\" + emailUid.Trim() + "\" + "Mail.xml")
        If f.Exists = True Then
            ds1 = DeletedItemsCrateTable(ds1)
            If ds1.Tables("DeletedItems").Rows.Count <= 0 Then
                xtratabMailManagement.SelectedTabPageIndex = 5
                InboxMailsStatus()
                Exit Sub
            End If
            ' Clearing DataSource first makes the grid bind again to the current table instance,
            ' and PopulateColumns then rebuilds the columns from its schema.
            grdDeletedItems.DataSource = Nothing
            grdDeletedItems.DataSource = ds1.Tables("DeletedItems")
            viewDeletedItems.PopulateColumns(ds1.Tables("DeletedItems"))
            ' This needs an AttachFlag column in DeletedItems, because Columns returns Nothing for
            ' an unknown name and the assignment then throws.
            viewDeletedItems.Columns("AttachFlag").ColumnEdit = rptDeletedAttachImage
            viewDeletedItems.OptionsView.ShowAutoFilterRow = True
            DeletedItemsVisibility()

        End If
        xtratabMailManagement.SelectedTabPageIndex = 5

    End Sub

End Class
