' Downloads mail from a POP3 server into a per-account Inbox table, saves attachments to disk and
' keeps the whole DataSet in an XML file under the account's Data folder. Connected is the driver.
' It logs in, writes ds1 to Mail.xml, rebuilds the tables from that file, binds the Inbox grid,
' and then walks the server's message list. It adds a row for each message whose UID is not
' already stored and rewrites the XML after every message. The three table builders share one
' pattern: reload from Mail.xml when the file exists, otherwise add an empty table whose EmailNo
' column is the primary key. mailbar switches toolbar buttons on and off by a numeric preset.
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.IO
Imports LumiSoft.Net.POP3.Client
Imports LumiSoft.Net.Mime
Imports DevExpress.XtraGrid.Views

Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Returns False when connecting or authenticating fails, and False after any later error. It
    ''' returns True once logged in, including when the server has no messages.
    ''' </summary>
    Public Function Connected() As Boolean
        ' The progress form and client are created before the Try so the Catch and Finally blocks
        ' can always close and dispose them.
        Dim p As New frmProgressbar
        Dim pop3 As New POP3_Client

        Try
            Dim messageCount As String
            Dim msgInfo As POP3_MessagesInfo
            Try
                ' Val turns a non-numeric port setting into 0 rather than throwing, so a bad
                ' setting surfaces as a connect failure and the method returns False.
                pop3.Connect(Pop3Server, CInt(Val(POP3PORT)))
                pop3.Authenticate(emailUid, passoword, True)
                ' The progress window is set up only after authentication succeeds, so a failed
                ' login returns without ever showing it.
                p.Text = "Simply Mail - Receiving mails..."
                p.LabelControl1.Text = ""
                p.LabelControl2.Text = "Connecting to email server : " & Pop3Server
                p.LabelControl3.Text = ""
                p.Owner = Mainfrm
                p.Show()
                Application.DoEvents()
            Catch ex As Exception
                ' The outer Finally still runs after this Return, so the progress form is closed
                ' and the main form is re-enabled.
                pop3.Dispose()
                Return False
            End Try
            ' The message list and count come from the server once. The count is kept as text and
            ' later read back with Val and CInt for the comparison and the progress maximum.
            msgInfo = pop3.GetMessagesInfo
            messageCount = msgInfo.Count.ToString
            Connected = True
            If Val(messageCount) > 0 Then

                ' The old file is deleted and the current ds1 is written. InboxCrateTable below
                ' clears the DataSet and reloads it from this file, so without this write any
                ' unsaved in-memory rows would be lost.
                Dim xfile As New System.IO.FileInfo(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
                If xfile.Exists Then
                    xfile.Delete()
                    Application.DoEvents()
                End If

                ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
                Application.DoEvents()

                ' Each builder reloads the same file, so the second call re-reads what the first
                ' one loaded and then adds the Inbox schema if the file had no Inbox table.
                ds1 = DeletedItemsCrateTable(ds1)
                ds1 = InboxCrateTable(ds1)

                ' Clearing DataSource first forces the grid to rebind to the freshly loaded table
                ' instead of keeping stale bindings.
                gridInbox.DataSource = Nothing
                gridInbox.DataSource = ds1.Tables("Inbox")

                ' PopulateColumns creates grid columns in table column order. When the table was
                ' built by InboxCrateTable, column 0 is Flag and column 1 is AttachFlag, which
                ' receive the read/unread and attachment editors.
                viewInbox.PopulateColumns(ds1.Tables("Inbox"))

                ' Editing is allowed at view level so the repository editors can show, but the
                ' loop below sets AllowEdit to False on every column.
                viewInbox.OptionsBehavior.Editable = True
                viewInbox.Columns(0).ColumnEdit = rptReadUnread
                viewInbox.Columns(1).ColumnEdit = rptAttachment

                InboxVisibility()

                For i As Integer = 0 To viewInbox.Columns.Count - 1

                    viewInbox.Columns(i).OptionsColumn.AllowEdit = False

                Next

                ' Each message, whether downloaded or skipped as a duplicate, adds exactly one
                ' step, so a full run ends at this maximum.
                p.pgb_Outlook.Properties.Maximum = CInt(messageCount)

                p.LabelControl2.Text = "Connection to the server is established"
                p.LabelControl2.Update()
                p.PictureBox1.Update()
                p.LabelControl2.Text = ""

                ' Read once before the loop. A value of 0 makes each newly stored message be
                ' deleted from the server. Any other number leaves messages on the server.
                Dim sqlleave As String = "select EMAILSETTING.leaveonserver from EMAILSETTING"

                Dim myVal As Integer = CInt(Val(MyCon.ExecuteScalar(sqlleave)))

                For Each msgInf As POP3_MessageInfo In msgInfo.Messages

                    ' Checked at the start of each message and reset so the next receive starts
                    ' uncancelled. Messages handled before the cancel are already saved to
                    ' Mail.xml.
                    If blnCancel Then
                        blnCancel = False
                        Exit For
                    End If

                    ' Fetching zero body lines gets only the header, so the labels and the
                    ' duplicate check run before the full message is downloaded.
                    Dim headerByte() As Byte = pop3.GetTopOfMessage(msgInf.MessageNumber, 0)

                    Dim Header As Mime = Mime.Parse(headerByte)

                    p.LabelControl1.Text = "Receiving " & msgInf.MessageNumber & " of " & (messageCount) & " message(s)."
                    p.LabelControl1.Update()
                    p.LabelControl2.Text = "From   : " & Header.MainEntity.From.ToAddressListString()
                    p.LabelControl2.Update()
                    ' Subjects longer than 41 characters are cut to the first 41 followed by
                    ' "....". For example, a 60-character subject shows its first 41 characters.
                    If Not IsDBNull(Header.MainEntity.Subject) And Not IsNothing(Header.MainEntity.Subject) Then
                        If Header.MainEntity.Subject.Length > 41 Then
                            p.LabelControl3.Text = "Subject: " & Mid(Header.MainEntity.Subject.ToString, 1, 41) & "...."
                        Else : p.LabelControl3.Text = "Subject: " & Header.MainEntity.Subject
                        End If
                    Else
                        p.LabelControl3.Text = ""
                        p.LabelControl3.Text = "Subject:  "
                    End If
                    p.LabelControl3.Update()
                    p.PictureBox1.Update()

                    ' The server UID becomes EmailNo, the Inbox primary key, and is how
                    ' already-downloaded messages are recognised on later runs.
                    Dim tempStr As String = "", UID As String = Nothing
                    UID = msgInf.MessageUID
                    p.PictureBox1.Update()
                    ' A new view per message, sorted on EmailNo, so Find looks up by the key and
                    ' also sees rows added earlier in this same loop.
                    Dim view As New DataView(ds1.Tables("Inbox"))
                    view.Sort = "EmailNo"
                    Dim i As Integer = 0
                    If Not IsNothing(UID) Then


                        ' Find returns a row index, or -1 when the UID is absent. A match counts
                        ' toward progress and skips the message without downloading its body or
                        ' deleting it from the server.
                        i = view.Find(UID)
                        If i >= 0 Then
                            p.pgb_Outlook.Increment(1)
                            p.pgb_Outlook.Update()
                            Continue For
                        End If
                    End If

                    Dim strReceiveddate As String = ""

                    ' The date is stored as text in the current culture's format, not as a
                    ' DateTime.
                    strReceiveddate = Header.MainEntity.Date.ToString

                    Dim Dsrow As DataRow = ds1.Tables("Inbox").NewRow

                    ' The full message is downloaded and parsed separately from the header fetched
                    ' above.
                    Dim mimeMessage As Mime = Mime.Parse(pop3.GetMessage(msgInf.MessageNumber))
                    ' HTML is preferred over plain text. A message with neither gets an empty
                    ' body.
                    If Not IsNothing(mimeMessage.BodyHtml) Then
                        Dsrow("Body") = mimeMessage.BodyHtml
                    ElseIf Not IsNothing(mimeMessage.BodyText) Then
                        Dsrow("Body") = mimeMessage.BodyText
                    Else : Dsrow("Body") = ""
                    End If

                    ' New rows start with Flag "0", the value shown through the read/unread editor
                    ' in grid column 0.
                    Dsrow("Flag") = "0"
                    ' A subject containing "=?UTF-8" is stored as a single space. A missing
                    ' subject leaves the column null.
                    If Not IsNothing(Header.MainEntity.Subject) Then
                        If InStr(Header.MainEntity.Subject.ToString, "=?utf-8".ToUpper()) > 0 Then
                            Dsrow("Subject") = " "
                        Else : Dsrow("Subject") = Header.MainEntity.Subject.Trim
                        End If
                    End If
                    Dsrow("Time") = strReceiveddate.Trim
                    Dsrow("From") = Header.MainEntity.From.ToAddressListString()
                    Dsrow("To") = ""
                    If Not IsNothing(Header.MainEntity.To) Then
                        Dsrow("To") = Header.MainEntity.To.ToAddressListString()
                    End If
                    Dsrow("Cc") = ""
                    If Not IsNothing(Header.MainEntity.Cc) Then
                        Dsrow("Cc") = Header.MainEntity.Cc.ToAddressListString()
                    End If
                    ' Reading Bcc is wrapped so a failure leaves the column unset rather than
                    ' aborting the whole message.
                    If Not IsNothing(Header.MainEntity.Bcc) Then

                        Try
                            Dsrow("Bcc") = Header.MainEntity.Bcc.ToAddressListString()
                        Catch ex As Exception

                        End Try

                    End If
                    Dsrow("MailStatus") = "Inbox"
                    Dsrow("Attachment") = ""
                    Dsrow("EmailNo") = UID
                    Dsrow("Path") = ""

                    ' AttachFlag turns to "1" before the file is written, so it stays "1" even if
                    ' saving that attachment fails.
                    Dsrow("AttachFlag") = "0"
                    Dsrow("AttachmentRename") = ""
                    Dim strAttachmentRename As String = ""

                    ' Only parts with a Content-Disposition file name are saved. Other attachment
                    ' parts are ignored.
                    For Each entity As MimeEntity In mimeMessage.Attachments
                        If Not IsNothing(entity.ContentDisposition_FileName) Then

                            Try

                                Dsrow("AttachFlag") = "1"

                                ' The name is the account's Inbox folder, the current time with
                                ' "/" turned into spaces and ":" removed, "_", and the sender's
                                ' file name. GetFileName drops any directory part of that name.
                                Dim strPath As String = Application.StartupPath & "\Data\" & emailUid.Trim & "\Inbox\" & Replace(Replace(Now.ToString, "/", " ").Trim, ":", "").Trim & "_" & System.IO.Path.GetFileName(entity.ContentDisposition_FileName)
                                Dim intCopy As Integer = 0
                                ' On a clash intCopy adds a counter before the name. The first
                                ' clash gives "_1_", the next "_2_", until a free path is found.
                                While File.Exists(strPath)
                                    intCopy += 1
                                    strPath = Application.StartupPath & "\Data\" & emailUid.Trim & "\Inbox\" & Replace(Replace(Now.ToString, "/", " ").Trim, ":", "").Trim & "_" & intCopy.ToString & "_" & System.IO.Path.GetFileName(entity.ContentDisposition_FileName)
                                End While
                                ' FileMode.Create writes a new file, and the Finally closes the
                                ' stream even if the write throws.
                                Dim oFileStream As New FileStream(strPath, FileMode.Create, FileAccess.Write)
                                Try
                                    Dim data() As Byte = entity.Data
                                    oFileStream.Write(data, 0, data.Length)
                                    Application.DoEvents()
                                Finally
                                    oFileStream.Close()
                                End Try
                                Dim sample As String
                                sample = System.IO.Path.GetFileName(strPath)

                                ' Each value is prepended with a trailing comma, so the lists run
                                ' in reverse attachment order and end with a comma. For example,
                                ' a.pdf then b.doc gives "b.doc,a.pdf,". AttachmentRename,
                                ' Attachment and Path are built in step, so the same position in
                                ' each list refers to the same file.
                                Dsrow("AttachmentRename") = sample & "," & Dsrow("AttachmentRename")

                                Dsrow("Attachment") = entity.ContentDisposition_FileName & "," & Dsrow("Attachment")
                                Dsrow("Path") = strPath & "," & Dsrow("Path")
                                Application.DoEvents()
                            Catch ex As Exception
                                ' A failed attachment shows a message and processing continues
                                ' with the next attachment and the rest of the message.
                                MyCon.InformationMessage(Message("A136"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                            End Try
                        End If
                    Next

                    If Not IsNothing(Dsrow) Then
                        ' The grid status, visibility and selection are refreshed after each added
                        ' row so the list grows while mail arrives.
                        ds1.Tables("Inbox").Rows.Add(Dsrow)
                        InboxVisibility()
                        InboxMailsStatus()
                        ' If nothing is selected, the focused row is selected so the view always
                        ' has a current mail.
                        If viewInbox.SelectedRowsCount = 0 Then
                            viewInbox.SelectRow(viewInbox.FocusedRowHandle)
                        End If
                        viewInbox.RefreshData()
                    End If

                    ' Deletion happens only after the row is in the DataSet, and only for messages
                    ' not skipped as duplicates.
                    If myVal = 0 Then
                        pop3.DeleteMessage(msgInf.MessageNumber)
                    End If
                    Application.DoEvents()
                    ' The XML is rewritten after every message, so a later error or cancel keeps
                    ' everything downloaded so far.
                    ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
                    Application.DoEvents()
                    p.pgb_Outlook.Increment(1)
                    p.pgb_Outlook.Update()
                    Application.DoEvents()
                Next
                pop3.Dispose()
                InboxMailsStatus()
            Else : pop3.Dispose()
                InboxMailsStatus()
                Exit Function
            End If
        Catch ex As Exception
            ' Any failure after login ends the whole receive and shows the error text. Rows
            ' already written to Mail.xml remain.
            Connected = False
            Mainfrm.Enabled = True
            Mainfrm.Activate()
            pop3.Dispose()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            ' Runs on every exit path, including the early Return and Exit Function, so the main
            ' form is always re-enabled.
            p.Close()
            Mainfrm.Enabled = True
            Mainfrm.Activate()
            optimizeMemory()
        End Try
    End Function

    ''' <summary>
    ''' Resets the preview pane fields. Any exception while clearing is swallowed.
    ''' </summary>
    Private Sub ClearControlViewinbox()
        Try
            lblFrom.Text = ""
            lblSubject.Text = ""
            listAttachmentInbox.Items.Clear()
            htmlBody.DocumentHTML = ""

        Catch ex As Exception
        End Try
    End Sub

    Private Sub viewInbox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewInbox.Click

    End Sub

#Region "Menu"

    '*************************************** MailBar *************************************************
    Private Sub mailbar(ByVal i As Integer, ByVal BarEmailManager1 As BarEmailManager)
        ' Each preset value sets all nine buttons. Values other than 1, 3, 4, 5 and 6 leave every
        ' button as it was. Preset 4 enables everything, while 6 keeps only compose, print and
        ' delete.
        Select Case i
            Case 1
                BarEmailManager1.barComposeMail.Enabled = True
                BarEmailManager1.barPrint.Enabled = False
                BarEmailManager1.barReply.Enabled = False
                BarEmailManager1.barForward.Enabled = False
                BarEmailManager1.barDeleted.Enabled = False
                BarEmailManager1.barSendReceive.Enabled = False
                BarEmailManager1.barSubSend.Enabled = True
                BarEmailManager1.barSubReceived.Enabled = True
                BarEmailManager1.barsubSendReceive.Enabled = True
            Case 4

                BarEmailManager1.barComposeMail.Enabled = True
                BarEmailManager1.barPrint.Enabled = True
                BarEmailManager1.barReply.Enabled = True
                BarEmailManager1.barForward.Enabled = True
                BarEmailManager1.barDeleted.Enabled = True
                BarEmailManager1.barSendReceive.Enabled = True
                BarEmailManager1.barSubSend.Enabled = True
                BarEmailManager1.barSubReceived.Enabled = True
                BarEmailManager1.barsubSendReceive.Enabled = True

            Case 3
                BarEmailManager1.barComposeMail.Enabled = True
                BarEmailManager1.barPrint.Enabled = False
                BarEmailManager1.barReply.Enabled = False
                BarEmailManager1.barForward.Enabled = False
                BarEmailManager1.barDeleted.Enabled = True
                BarEmailManager1.barSendReceive.Enabled = True
                BarEmailManager1.barSubSend.Enabled = True
                BarEmailManager1.barSubReceived.Enabled = False
                BarEmailManager1.barsubSendReceive.Enabled = False

            Case 5
                BarEmailManager1.barComposeMail.Enabled = True
                BarEmailManager1.barPrint.Enabled = True
                BarEmailManager1.barReply.Enabled = False
                BarEmailManager1.barForward.Enabled = True
                BarEmailManager1.barDeleted.Enabled = True
                BarEmailManager1.barSendReceive.Enabled = True
                BarEmailManager1.barSubSend.Enabled = False
                BarEmailManager1.barSubReceived.Enabled = True
                BarEmailManager1.barsubSendReceive.Enabled = False
            Case 6
                BarEmailManager1.barComposeMail.Enabled = True
                BarEmailManager1.barPrint.Enabled = True
                BarEmailManager1.barReply.Enabled = False
                BarEmailManager1.barForward.Enabled = False
                BarEmailManager1.barDeleted.Enabled = True
                BarEmailManager1.barSendReceive.Enabled = False
                BarEmailManager1.barSubSend.Enabled = False
                BarEmailManager1.barSubReceived.Enabled = False
                BarEmailManager1.barsubSendReceive.Enabled = False
        End Select

    End Sub
#End Region

#Region "Generate Table Type"

    ''' <summary>
    ''' If Mail.xml is missing, an Inbox table is added only when the DataSet lacks one, and an
    ''' existing table keeps its rows. If the file exists, the DataSet is emptied and reloaded, and
    ''' an empty Inbox schema is added when the file had none. On error it shows the message and
    ''' returns Nothing.
    ''' </summary>
    Private Function InboxCrateTable(ByVal dsInbox As DataSet) As DataSet
        Try

            Dim tbInbox As New DataTable("Inbox")
            Dim xfile As New System.IO.FileInfo(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
            If Not xfile.Exists Then

                If Not dsInbox.Tables.Contains("Inbox") Then
                    tbInbox.Columns.Add("Flag", GetType(String))
                    tbInbox.Columns.Add("AttachFlag", GetType(String))
                    tbInbox.Columns.Add("EmailNo", GetType(String))
                    ' The key is set right after EmailNo is added, so each UID can appear once.
                    ' Adding a second row with the same EmailNo raises a constraint exception.
                    tbInbox.PrimaryKey = New DataColumn() {tbInbox.Columns("EmailNo")}
                    tbInbox.Columns.Add("To", GetType(String))
                    tbInbox.Columns.Add("Cc", GetType(String))
                    tbInbox.Columns.Add("Bcc", GetType(String))
                    tbInbox.Columns.Add("From", GetType(String))
                    tbInbox.Columns.Add("Subject", GetType(String))
                    tbInbox.Columns.Add("Time", GetType(String))
                    tbInbox.Columns.Add("Path", GetType(String))
                    tbInbox.Columns.Add("Attachment", GetType(String))
                    ' Body is typed Object here, while the SentItem and Outbox builders type it
                    ' String.
                    tbInbox.Columns.Add("Body", GetType(Object))
                    tbInbox.Columns.Add("MailStatus", GetType(String))
                    tbInbox.Columns.Add("AttachmentRename", GetType(String))
                    dsInbox.Tables.Add(tbInbox)
                    dsInbox.AcceptChanges()

                End If
            ElseIf xfile.Exists Then
                If dsInbox.Tables.Contains("Inbox") Then
                    ' Rows are cleared before ReadXml so rows read from the file don't merge with,
                    ' or collide on the key with, rows already in memory.
                    dsInbox.Tables("Inbox").Clear()
                End If
                dsInbox.Clear()
                dsInbox.ReadXml(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")

                If Not dsInbox.Tables.Contains("Inbox") Then
                    tbInbox.Columns.Add("Flag", GetType(String))
                    tbInbox.Columns.Add("AttachFlag", GetType(String))
                    tbInbox.Columns.Add("EmailNo", GetType(String))
                    tbInbox.PrimaryKey = New DataColumn() {tbInbox.Columns("EmailNo")}
                    tbInbox.Columns.Add("To", GetType(String))
                    tbInbox.Columns.Add("Cc", GetType(String))
                    tbInbox.Columns.Add("Bcc", GetType(String))
                    tbInbox.Columns.Add("From", GetType(String))
                    tbInbox.Columns.Add("Subject", GetType(String))
                    tbInbox.Columns.Add("Time", GetType(String))
                    tbInbox.Columns.Add("Path", GetType(String))
                    tbInbox.Columns.Add("Attachment", GetType(String))
                    tbInbox.Columns.Add("Body", GetType(Object))
                    tbInbox.Columns.Add("MailStatus", GetType(String))
                    tbInbox.Columns.Add("AttachmentRename", GetType(String))
                    dsInbox.Tables.Add(tbInbox)
                    dsInbox.AcceptChanges()

                End If
            End If
            ' Marks all loaded or newly created rows as unchanged.
            dsInbox.Tables("Inbox").AcceptChanges()
            Return dsInbox
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Same load-or-create pattern as InboxCrateTable, for the "SentItem" table. Any exception is
    ''' swallowed, and the function then returns Nothing.
    ''' </summary>
    Private Function SentItemsCrateTable(ByVal dsSentItems As DataSet) As DataSet
        Try

            Dim tbSentItems As New DataTable("SentItem")
            Dim xfile As New System.IO.FileInfo(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
            If Not xfile.Exists Then

                If Not dsSentItems.Tables.Contains("SentItem") Then
                    tbSentItems.Columns.Add("Flag", GetType(String))
                    tbSentItems.Columns.Add("AttachFlag", GetType(String))
                    tbSentItems.Columns.Add("EmailNo", GetType(String))
                    tbSentItems.PrimaryKey = New DataColumn() {tbSentItems.Columns("EmailNo")}
                    tbSentItems.Columns.Add("To", GetType(String))
                    tbSentItems.Columns.Add("Cc", GetType(String))
                    tbSentItems.Columns.Add("Bcc", GetType(String))
                    tbSentItems.Columns.Add("From", GetType(String))
                    tbSentItems.Columns.Add("Subject", GetType(String))
                    tbSentItems.Columns.Add("Time", GetType(String))
                    tbSentItems.Columns.Add("Path", GetType(String))
                    tbSentItems.Columns.Add("Attachment", GetType(String))
                    tbSentItems.Columns.Add("Body", GetType(String))
                    tbSentItems.Columns.Add("MailStatus", GetType(String))
                    tbSentItems.Columns.Add("AttachmentRename", GetType(String))
                    dsSentItems.Tables.Add(tbSentItems)
                    dsSentItems.AcceptChanges()
                End If
            ElseIf xfile.Exists Then

                If dsSentItems.Tables.Contains("SentItem") Then
                    dsSentItems.Tables("SentItem").Clear()
                End If
                ' DataSet.Clear empties every table, not only SentItem, before the file is read
                ' back.
                dsSentItems.Clear()
                dsSentItems.ReadXml(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")

                If Not dsSentItems.Tables.Contains("SentItem") Then
                    tbSentItems.Columns.Add("Flag", GetType(String))
                    tbSentItems.Columns.Add("AttachFlag", GetType(String))
                    tbSentItems.Columns.Add("EmailNo", GetType(String))
                    tbSentItems.PrimaryKey = New DataColumn() {tbSentItems.Columns("EmailNo")}
                    tbSentItems.Columns.Add("To", GetType(String))
                    tbSentItems.Columns.Add("Cc", GetType(String))
                    tbSentItems.Columns.Add("Bcc", GetType(String))
                    tbSentItems.Columns.Add("From", GetType(String))
                    tbSentItems.Columns.Add("Subject", GetType(String))
                    tbSentItems.Columns.Add("Time", GetType(String))
                    tbSentItems.Columns.Add("Path", GetType(String))
                    tbSentItems.Columns.Add("Attachment", GetType(String))
                    tbSentItems.Columns.Add("Body", GetType(String))
                    tbSentItems.Columns.Add("MailStatus", GetType(String))
                    tbSentItems.Columns.Add("AttachmentRename", GetType(String))
                    dsSentItems.Tables.Add(tbSentItems)
                    dsSentItems.AcceptChanges()
                End If
            End If
            Return dsSentItems

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same load-or-create pattern for the "Outbox" table. Errors are swallowed and Nothing is
    ''' returned.
    ''' </summary>
    Private Function OutboxCrateTable(ByVal dsOutbox As DataSet) As DataSet
        Try

            Dim tbOutbox As New DataTable("Outbox")
            Dim xfile As New System.IO.FileInfo(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
            If Not xfile.Exists Then

                If Not dsOutbox.Tables.Contains("Outbox") Then


                    tbOutbox.Columns.Add("Flag", GetType(String))
                    tbOutbox.Columns.Add("AttachFlag", GetType(String))
                    tbOutbox.Columns.Add("EmailNo", GetType(String))
                    tbOutbox.PrimaryKey = New DataColumn() {tbOutbox.Columns("EmailNo")}
                    tbOutbox.Columns.Add("To", GetType(String))
                    tbOutbox.Columns.Add("Cc", GetType(String))
                    tbOutbox.Columns.Add("Bcc", GetType(String))
                    tbOutbox.Columns.Add("From", GetType(String))
                    tbOutbox.Columns.Add("Subject", GetType(String))
                    tbOutbox.Columns.Add("Time", GetType(String))
                    tbOutbox.Columns.Add("Path", GetType(String))
                    tbOutbox.Columns.Add("Attachment", GetType(String))
                    tbOutbox.Columns.Add("Body", GetType(String))
                    tbOutbox.Columns.Add("MailStatus", GetType(String))
                    tbOutbox.Columns.Add("AttachmentRename", GetType(String))
                    dsOutbox.Tables.Add(tbOutbox)
                    dsOutbox.AcceptChanges()

                End If
            ElseIf xfile.Exists Then

                If dsOutbox.Tables.Contains("Outbox") Then
                    dsOutbox.Tables("Outbox").Clear()

                End If
                ' Clearing the whole DataSet drops rows from all tables, so the file becomes the
                ' only source of the reloaded data.
                dsOutbox.Clear()
                dsOutbox.ReadXml(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")

                If Not dsOutbox.Tables.Contains("Outbox") Then

                    tbOutbox.Columns.Add("Flag", GetType(String))
                    tbOutbox.Columns.Add("AttachFlag", GetType(String))
                    tbOutbox.Columns.Add("EmailNo", GetType(String))
                    tbOutbox.PrimaryKey = New DataColumn() {tbOutbox.Columns("EmailNo")}
                    tbOutbox.Columns.Add("To", GetType(String))
                    tbOutbox.Columns.Add("Cc", GetType(String))
                    tbOutbox.Columns.Add("Bcc", GetType(String))
                    tbOutbox.Columns.Add("From", GetType(String))
                    tbOutbox.Columns.Add("Subject", GetType(String))
                    tbOutbox.Columns.Add("Time", GetType(String))
                    tbOutbox.Columns.Add("Path", GetType(String))
                    tbOutbox.Columns.Add("Attachment", GetType(String))
                    tbOutbox.Columns.Add("Body", GetType(String))
                    tbOutbox.Columns.Add("MailStatus", GetType(String))
                    tbOutbox.Columns.Add("AttachmentRename", GetType(String))
                    dsOutbox.Tables.Add(tbOutbox)
                    dsOutbox.AcceptChanges()

                End If
            End If


            Return dsOutbox
        Catch ex As Exception

        End Try

    End Function

#End Region

End Class
