' Sends one composed email for the partial frmSendMail control, and records it in the per-account
' mail store before and after delivery. SendgeneralMail checks and deduplicates the To, Cc and Bcc
' boxes. It then copies the attachments into the account's Outbox folder, adds an Outbox row to
' ds1 and writes ds1 to Mail.xml. Next it builds a LumiSoft MIME message and delivers it with
' SMTP_Client, one transaction per recipient group. Only after every send succeeds does it move
' the attachment copies to SentItems, swap the Outbox row for a SentItem row and write Mail.xml
' again.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports DevExpress.XtraEditors
Imports System.Xml
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraNavBar

Imports LumiSoft.Net.Mime
Imports LumiSoft.Net.SMTP.Client
Imports System.Collections
Imports System.Net.Mime
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl


#Region " Code to Send a General email"
    ''' <summary>
    ''' Works on shared form state (ds1, emailUid, emailusername, the SMTP setting fields and the
    ''' compose controls), and reports each outcome through MyCon.InformationMessage. The early Exit
    ''' Sub checks run before the Try block, so optimizeMemory in the Finally only runs once the
    ''' mail store has been touched.
    ''' </summary>
    Private Sub SendgeneralMail()
        Dim strtempsplit As String()
        Dim strtempsplitcopy As String()
        Dim strtempsplitbccopy As String()
        Dim strtempsplitcc As String()
        Dim strtempsplitbcc As String()
        Dim i, j, k, m, p, q, Iloop, length, len As Integer
        Dim Alltocopy As String
        Dim cclist As String
        Dim bcclist As String
        Dim Allacopy As String()
        Dim AllAbccopy As String()
        Dim smtp As LumiSoft.Net.SMTP.Client.SMTP_Client
        Dim dtrowsuccess As DataRow
        Dim FilesDjinfo As FileInfo
        Dim Attachlist As String
        Dim Copiedfilesfullpath As String
        Dim Totempattchment As ArrayList
        Dim AttchliststoreDatabasetemp As String
        Dim framedatetime As Date
        Dim attfilerename, srcattchfilerenamepath As String
        Dim RenMailAttach As String
        ' An empty To box stops the send before anything is split or validated, so every later
        ' step can count on strtempsplit holding at least one entry.
        If txtTo.Text.Trim = "" Then
            MyCon.InformationMessage(Message("A8"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            txtTo.Focus()
            Exit Sub
        End If
        ' Split keeps blank pieces, so a trailing comma leaves an empty entry that fails the
        ' address check further down.
        If txtTo.Text.Trim <> "" Then
            strtempsplit = Split(txtTo.Text.Trim, ",")
            For i = 0 To strtempsplit.Length - 1
                strtempsplit(i) = strtempsplit(i).Trim
            Next i
        End If
        ' The Cc and Bcc copy arrays have one slot more than their input entries. Unused slots
        ' stay Nothing, and every later loop stops at the first Nothing.
        ReDim strtempsplitcopy(Split(txtcc.Text.Trim, ",").Length), strtempsplitbccopy(Split(txtBcc.Text.Trim, ",").Length)
        ' Issame flags whether the current Cc or Bcc entry already appears in an earlier group. It
        ' is reset after each entry so that the next entry starts clear.
        Dim Issame As Boolean
        Issame = False
        If txtcc.Text.Trim <> "" Then
            strtempsplitcc = Split(txtcc.Text.Trim, ",")
            For m = 0 To strtempsplitcc.Length - 1
                For p = 0 To strtempsplit.Length - 1
                    If strtempsplitcc(m).ToString().Trim = strtempsplit(p).ToString().Trim Then
                        Issame = True
                        Exit For
                    End If
                Next
                If Issame = False Then
                    ' j counts the kept Cc entries and packs them from slot 0, so the first
                    ' Nothing marks the end of the list.
                    strtempsplitcopy(j) = strtempsplitcc(m).ToString().Trim
                    j = j + 1
                End If
                Issame = False
            Next
        End If
        j = 0
        Issame = False
        If txtBcc.Text.Trim <> "" Then
            strtempsplitbcc = Split(txtBcc.Text.Trim, ",")
            For m = 0 To strtempsplitbcc.Length - 1
                For p = 0 To strtempsplit.Length - 1
                    If strtempsplitbcc(m).ToString().Trim = strtempsplit(p).ToString().Trim Then
                        Issame = True
                        Exit For
                    End If
                Next
                ' This scan relies on the Cc copy array being packed. It stops at the first empty
                ' slot rather than walking the spare slots.
                For q = 0 To strtempsplitcopy.Length - 1
                    If IsNothing(strtempsplitcopy(q)) Then
                        Exit For
                    Else
                        If strtempsplitbcc(m).ToString().Trim = strtempsplitcopy(q).ToString().Trim Then
                            Issame = True
                            Exit For
                        End If
                    End If
                Next q
                If Issame = False Then
                    ' The Bcc entry is stored as split, without trimming. The address check and
                    ' the later list building trim it before use.
                    strtempsplitbccopy(j) = strtempsplitbcc(m)
                    j = j + 1
                End If
                Issame = False
            Next
            j = 0
        End If
        For i = 0 To strtempsplit.Length - 1
            Dim ReEmail As New Regex("^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$")
            If ReEmail.Match(Trim(strtempsplit(i))).Success Then
            Else
                MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtTo.Focus()
                Exit Sub
            End If
        Next i
        ' Cc and Bcc entries are checked the same way, stopping at the first empty slot. A failure
        ' returns focus to the box that holds the bad address.
        If Not IsNothing(strtempsplitcopy) Then
            For j = 0 To strtempsplitcopy.Length - 1
                If Not IsNothing(strtempsplitcopy(j)) Then
                    Dim ReEmail As New Regex("^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$")
                    If ReEmail.Match(Trim(strtempsplitcopy(j))).Success Then
                    Else
                        MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtcc.Focus()
                        Exit Sub
                    End If
                Else
                    Exit For
                End If
            Next j
        End If
        If Not IsNothing(strtempsplitbccopy) Then
            For k = 0 To strtempsplitbccopy.Length - 1
                If Not IsNothing(strtempsplitbccopy(k)) Then
                    Dim ReEmail As New Regex("^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$")
                    If ReEmail.Match(Trim(strtempsplitbccopy(k))).Success Then
                    Else
                        MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtBcc.Focus()
                        Exit Sub
                    End If
                Else
                    Exit For
                End If
            Next k
        End If
        ' An empty subject is only a warning. Answering Yes carries on with a blank subject, and
        ' any other answer returns to the subject box.
        If rtbsubject.Text.Trim = "" Then
            If MyCon.InformationMessage(Message("A203"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            Else
                rtbsubject.Focus()
                Exit Sub
            End If
        End If
        Alltocopy = "" : cclist = "" : bcclist = ""
        For length = 0 To strtempsplit.Length - 1
            If Alltocopy.Trim <> "" Then
                Alltocopy = strtempsplit(length).Trim & "," & Alltocopy
            ElseIf Alltocopy.Trim = "" Then
                Alltocopy = strtempsplit(length).Trim
            End If
        Next length
        If Not IsNothing(strtempsplitcopy) Then
            ' The Cc and Bcc text lists are built the same way, newest first, from the
            ' deduplicated arrays only.
            For len = 0 To strtempsplitcopy.Length - 1
                If IsNothing(strtempsplitcopy(len)) Then
                    Exit For
                Else
                    If cclist.Trim <> "" Then
                        cclist = strtempsplitcopy(len).Trim & "," & cclist
                    ElseIf cclist.Trim = "" Then
                        cclist = strtempsplitcopy(len).Trim
                    End If
                End If
            Next len
        End If
        If Not IsNothing(strtempsplitbccopy) Then
            For Iloop = 0 To strtempsplitbccopy.Length - 1
                If IsNothing(strtempsplitbccopy(Iloop)) Then
                    Exit For
                Else
                    If bcclist.Trim = "" Then
                        bcclist = strtempsplitbccopy(Iloop).Trim
                    ElseIf bcclist.Trim <> "" Then
                        bcclist = strtempsplitbccopy(Iloop).Trim & "," & bcclist
                    End If
                End If
            Next Iloop
        End If
        ' Allacopy and AllAbccopy stay Nothing when their group is empty. The send step uses that
        ' to choose which recipient groups to contact.
        If cclist.Trim <> "" Then
            Allacopy = Split(cclist, ",")
        End If
        If bcclist.Trim <> "" Then
            AllAbccopy = Split(bcclist, ",")
        End If
        Try
            ' The Outbox row is built and saved before any network traffic. If a send fails, the
            ' early exits below leave this row in Mail.xml, so the unsent mail stays in the
            ' Outbox.
            ds1 = OutboxCrateTable(ds1)
            Totempattchment = New ArrayList()
            AttchliststoreDatabasetemp = ""
            Attachlist = ""
            Copiedfilesfullpath = ""
            dtrowsuccess = ds1.Tables("Outbox").NewRow()
            ' The new row takes its number from GetMaxValuefromXml for the Outbox table.
            ' Attachment fields start empty and AttachFlag starts at "0" in case there are no
            ' attachments.
            dtrowsuccess.Item("EmailNo") = GetMaxValuefromXml("Outbox", "EmailNo")
            dtrowsuccess.Item("To") = Alltocopy.Trim()
            dtrowsuccess.Item("Cc") = cclist.Trim()
            dtrowsuccess.Item("Bcc") = bcclist.Trim()
            dtrowsuccess.Item("From") = emailusername.Trim()
            dtrowsuccess.Item("Subject") = rtbsubject.Text.Trim()
            dtrowsuccess.Item("Path") = ""
            dtrowsuccess.Item("Attachment") = ""
            dtrowsuccess.Item("Time") = ""
            dtrowsuccess.Item("AttachmentRename") = ""
            dtrowsuccess.Item("AttachFlag") = "0"
            dtrowsuccess.Item("Flag") = "0"
            Totempattchment.Clear()
            ' Each list item's Tag holds the source file path. The file is copied under a new name
            ' into Data\<emailUid>\Outbox, overwriting any file already at that path.
            For i = 0 To listviewAttachment.Items.Count - 1
                srcattchfilerenamepath = listviewAttachment.Items(i).Tag.ToString()
                FilesDjinfo = New FileInfo(srcattchfilerenamepath)
                attfilerename = ""
                framedatetime = Now
                ' The copy name is the current time with "/" and ":" removed, then "_", the list
                ' index, "_" and the original file name. Other separators and spaces stay as
                ' Now.ToString() formats them. The list index keeps attachments with the same name
                ' copied within the same second apart.
                attfilerename = Replace(Replace(framedatetime.ToString(), "/", "").Trim, ":", "").Trim & "_" & i.ToString() & "_" & FilesDjinfo.Name
                RenMailAttach = Application.StartupPath + "\Data\" & emailUid.Trim & "\Outbox\" & attfilerename.Trim
                FilesDjinfo.CopyTo(RenMailAttach.Trim, True)
                ' The path and name lists are also built by prepending, and each keeps a trailing
                ' comma. Attaching a.txt and then b.txt gives Attachment "b.txt,a.txt,".
                Copiedfilesfullpath = RenMailAttach.Trim() & "," & Copiedfilesfullpath
                Attachlist = FilesDjinfo.Name & "," & Trim(Attachlist)
                AttchliststoreDatabasetemp = attfilerename.Trim & "," & Trim(AttchliststoreDatabasetemp)
                ' Totempattchment keeps the Outbox copy paths in list order, for the move to
                ' SentItems after a successful send.
                Totempattchment.Add(RenMailAttach.Trim)
            Next i
            ' AttachFlag becomes "1" only when at least one attachment was copied. The three list
            ' fields are always written, empty or not.
            If IsNothing(Copiedfilesfullpath.Trim()) Then
            Else
                If Copiedfilesfullpath.Trim() <> "" Then
                    dtrowsuccess.Item("AttachFlag") = "1"
                End If
                dtrowsuccess.Item("Path") = Copiedfilesfullpath.Trim()
                dtrowsuccess.Item("Attachment") = Attachlist.Trim
                dtrowsuccess.Item("AttachmentRename") = AttchliststoreDatabasetemp.Trim
            End If
            dtrowsuccess.Item("Body") = HtmlEditor1.HTMLCode()
            dtrowsuccess.Item("MailStatus") = "Outbox"
            dtrowsuccess.Item("Time") = Now.ToString()
            ds1.Tables("Outbox").Rows.Add(dtrowsuccess)
            ' AcceptChanges leaves the new row Unchanged. The later Delete then removes it
            ' outright instead of leaving a Deleted row behind.
            ds1.Tables("Outbox").AcceptChanges()
            ' Setting the data source to Nothing first forces the grid to rebind, and
            ' PopulateColumns rebuilds the columns from the Outbox table. The AttachFlag column
            ' then gets rptOutboxImage as its editor.
            grdSent.DataSource = Nothing
            grdSent.DataSource = ds1.Tables("Outbox")
            viewSent.PopulateColumns(ds1.Tables("Outbox"))
            viewSent.Columns("AttachFlag").ColumnEdit = rptOutboxImage
            viewSent.Columns("AttachFlag").ColumnEdit = rptOutboxImage
            viewSent.RefreshData()
            OutboxVisibility()
            ' FilesDjinfo is reused here for Mail.xml and still points at that file in the later
            ' save steps. The old file is deleted, and the whole of ds1 is written again, each
            ' time the mail store is saved.
            FilesDjinfo = New FileInfo(Application.StartupPath + "\Data\" & emailUid.Trim & "\Mail.xml")
            If FilesDjinfo.Exists Then
                FilesDjinfo.Delete()
            End If
            ds1.WriteXml(Application.StartupPath + "\Data\" & emailUid.Trim & "\Mail.xml")
            xtratabMailManagement.SelectedTabPageIndex = 3
            navBarControl1.Groups(0).SelectedLinkIndex = 1
            ' The MIME From address is the account id (emailUid), while the stored rows record
            ' emailusername in their From field.
            Dim objMime As New Mime
            objMime.MainEntity.From = New AddressList()
            objMime.MainEntity.From.Add(New MailboxAddress(emailUid.Trim))
            Dim mailboxAddressTemp As New MailboxAddress()
            objMime.MainEntity.To = New AddressList()
            For j = 0 To strtempsplit.Length - 1
                objMime.MainEntity.To.Add(New MailboxAddress(strtempsplit(j)))
            Next j
            ' The Cc header is built from every entry typed in the Cc box, including those dropped
            ' as duplicates of To. Delivery uses only the deduplicated list.
            If Not IsNothing(strtempsplitcc) Then
                If strtempsplitcc.Length > 0 Then
                    objMime.MainEntity.Cc = New AddressList()
                    For IloopCc As Integer = 0 To strtempsplitcc.Length - 1
                        objMime.MainEntity.Cc.Add(New MailboxAddress(strtempsplitcc(IloopCc)))
                    Next IloopCc
                End If
            End If
            ' Bcc recipients are reached through the SMTP envelope only, so no Bcc header is
            ' written into the message.
            objMime.MainEntity.Subject = rtbsubject.Text
            ' The message is multipart/mixed. Its first part is the editor's HTML body in
            ' quoted-printable, and each attachment follows as a base64 octet-stream part.
            objMime.MainEntity.ContentType = MediaType_enum.Multipart_mixed
            Dim e1 As MimeEntity
            e1 = objMime.MainEntity.ChildEntities.Add()
            e1.ContentType = MediaType_enum.Text_html
            e1.ContentTransferEncoding = ContentTransferEncoding_enum.QuotedPrintable
            e1.DataText = HtmlEditor1.HTMLCode()
            ' Attachment parts are read from the original Tag paths, not the Outbox copies. Each
            ' part is named by the file name alone, and items with blank text are skipped.
            If listviewAttachment.Items.Count > 0 Then
                For i = 0 To listviewAttachment.Items.Count - 1
                    If Trim(listviewAttachment.Items(i).Text.ToString()) <> "" Then
                        Dim e2 As MimeEntity
                        e2 = objMime.MainEntity.ChildEntities.Add()
                        e2.ContentType = MediaType_enum.Application_octet_stream
                        e2.ContentDisposition = ContentDisposition_enum.Attachment
                        e2.ContentTransferEncoding = ContentTransferEncoding_enum.Base64
                        e2.ContentDisposition_FileName = IO.Path.GetFileName(listviewAttachment.Items(i).Tag.ToString())
                        e2.DataFromFile(listviewAttachment.Items(i).Tag.ToString())
                    End If
                Next i
            End If
            Application.DoEvents()
            objMime.MainEntity.ContentType = MediaType_enum.Multipart_mixed
            smtp = New SMTP_Client
            ' The DNS server, smart host, port and smart-host switch come from shared settings.
            ' Val turns a non-numeric SMTPPORT into 0.
            smtp.DnsServers = New String() {DNSSERVER.Trim()}
            smtp.SmartHost = smtpServ
            smtp.Port = Val(SMTPPORT)
            ' UseSmarthost values other than 0 or 1 leave the client's UseSmartHost property
            ' unassigned here.
            If Val(UseSmarthost) = 0 Then
                smtp.UseSmartHost = False
            ElseIf Val(UseSmarthost) = 1 Then
                smtp.UseSmartHost = True
            End If
            Try
                If strtempsplit.Length > 0 And IsNothing(Allacopy) And IsNothing(AllAbccopy) Then
                    If smtp.Send(strtempsplit, emailUid.Trim(), New System.IO.MemoryStream(objMime.ToByteData)) Then
                    Else
                        MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        xtratabMailManagement.Enabled = True
                        Outbox = False
                        ClearSendMail()
                        Exit Sub
                    End If
                End If
                If Not IsNothing(Allacopy) Then
                    If strtempsplit.Length > 0 And Allacopy.Length > 0 And IsNothing(AllAbccopy) Then
                        ' VB's And does not short-circuit, so every send in the condition is
                        ' attempted even after one returns False. Any False takes the failure
                        ' path.
                        If smtp.Send(strtempsplit, emailUid.Trim(), New System.IO.MemoryStream(objMime.ToByteData)) And smtp.Send(Allacopy, emailUid.Trim(), New System.IO.MemoryStream(objMime.ToByteData)) Then
                        Else
                            MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            xtratabMailManagement.Enabled = True
                            Outbox = False
                            ClearSendMail()
                            Exit Sub
                        End If
                    End If
                End If
                If Not IsNothing(AllAbccopy) Then
                    If strtempsplit.Length > 0 And IsNothing(Allacopy) And AllAbccopy.Length > 0 Then
                        If smtp.Send(strtempsplit, emailUid.Trim(), New System.IO.MemoryStream(objMime.ToByteData)) And smtp.Send(AllAbccopy, emailUid.Trim(), New System.IO.MemoryStream(objMime.ToByteData)) Then
                        Else
                            MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            xtratabMailManagement.Enabled = True
                            Outbox = False
                            ClearSendMail()
                            Exit Sub
                        End If
                    End If
                End If
                If Not IsNothing(Allacopy) And Not IsNothing(AllAbccopy) Then
                    If strtempsplit.Length > 0 And Allacopy.Length > 0 And AllAbccopy.Length > 0 Then
                        ' With all three groups present, three separate transactions run. Bcc
                        ' addresses appear only in the third envelope.
                        If smtp.Send(strtempsplit, emailUid.Trim(), New System.IO.MemoryStream(objMime.ToByteData)) And smtp.Send(Allacopy, emailUid.Trim(), New System.IO.MemoryStream(objMime.ToByteData)) And smtp.Send(AllAbccopy, emailUid.Trim(), New System.IO.MemoryStream(objMime.ToByteData)) Then
                        Else
                            MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            xtratabMailManagement.Enabled = True
                            Outbox = False
                            ClearSendMail()
                            Exit Sub
                        End If
                    End If
                End If
            Catch ex As Exception
                ' A thrown send error is handled like a False result: the tab control is
                ' re-enabled, Outbox is cleared, the form is reset and the method exits. The saved
                ' Outbox row is kept.
                MyCon.InformationMessage(Message("A140"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                xtratabMailManagement.Enabled = True
                Outbox = False
                ClearSendMail()
                Exit Sub
            End Try
            ' After a successful send, each Outbox copy moves to Data\<emailUid>\SentItems under
            ' the same name. The Outbox file is made Normal first so that a read-only attribute
            ' does not stop the delete.
            If listviewAttachment.Items.Count > 0 Then
                For i = 0 To Totempattchment.Count - 1
                    If Totempattchment(i).ToString().Trim() <> "" Then
                        Dim Filesdestpath As FileInfo
                        Filesdestpath = New FileInfo(Totempattchment(i).ToString().Trim())
                        Dim destinationfilename As String = Application.StartupPath + "\Data\" & emailUid.Trim & "\SentItems\" & Filesdestpath.Name
                        If Filesdestpath.Exists Then
                            Filesdestpath.CopyTo(destinationfilename, True)
                            Application.DoEvents()
                            Dim strsource As String = Application.StartupPath + "\Data\" & emailUid.Trim & "\Outbox\" & Filesdestpath.Name
                            Dim sourcefilesdelete As New FileInfo(strsource)
                            If sourcefilesdelete.Exists Then
                                Try
                                    ' A failed delete is ignored, so the send still counts as
                                    ' complete even if the Outbox copy remains.
                                    IO.File.SetAttributes(strsource, IO.FileAttributes.Normal)
                                    Application.DoEvents()
                                    sourcefilesdelete.Delete()
                                    Application.DoEvents()
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    End If
                Next i
            End If
            ' The row removed is the last one in the Outbox table, which is the row added above
            ' because new rows are appended at the end.
            ds1.Tables("Outbox").Rows(ds1.Tables("Outbox").Rows.Count - 1).Delete()
            viewSent.RefreshData()
            ds1.Tables("Outbox").AcceptChanges()
            If FilesDjinfo.Exists Then
                FilesDjinfo.Delete()
            End If
            ds1.WriteXml(Application.StartupPath + "\Data\" & emailUid.Trim & "\Mail.xml")
            ' Sent item update 
            ds1 = SentItemsCrateTable(ds1)

            ' The SentItem row repeats the addresses, subject and body of the Outbox row and gets
            ' its own number from GetMaxValuefromXml for SentItem.
            Dim MailDataCopy As DataRow
            MailDataCopy = ds1.Tables("SentItem").NewRow()
            MailDataCopy.Item("EmailNo") = GetMaxValuefromXml("SentItem", "EmailNo")
            MailDataCopy.Item("From") = emailusername.Trim()
            MailDataCopy.Item("To") = Alltocopy.Trim()
            MailDataCopy.Item("Cc") = cclist.Trim()
            MailDataCopy.Item("Bcc") = bcclist.Trim()
            MailDataCopy.Item("Subject") = rtbsubject.Text.Trim()
            MailDataCopy.Item("Body") = HtmlEditor1.HTMLCode()
            MailDataCopy.Item("Time") = ""
            MailDataCopy.Item("AttachmentRename") = ""
            MailDataCopy.Item("Flag") = "0"
            MailDataCopy.Item("AttachFlag") = "0"
            MailDataCopy.Item("Path") = ""
            MailDataCopy.Item("Attachment") = ""
            If listviewAttachment.Items.Count > 0 Then
                Dim Attaname As String = ""
                Dim Attnameonly As String = ""
                Dim Attnamepath As String = ""
                ' Path lists the SentItems copies and AttachmentRename their renamed file names,
                ' both newest first with a trailing comma.
                For i = 0 To Totempattchment.Count - 1
                    If Totempattchment(i).ToString().Trim <> "" Then
                        Dim FilesDjinfoss As FileInfo = New FileInfo(Totempattchment(i).ToString().Trim())
                        Dim AttashmentCopy As String = Application.StartupPath + "\Data\" & emailUid.Trim & "\SentItems\" & FilesDjinfoss.Name
                        Attnameonly = Trim(FilesDjinfoss.Name) & "," & Attnameonly.Trim()
                        Attnamepath = Trim(AttashmentCopy) & "," & Attnamepath.Trim()
                    End If
                Next i
                ' Attachment takes the original file names from the list items with non-blank
                ' text, in the same reversed order.
                For i = 0 To listviewAttachment.Items.Count - 1
                    If listviewAttachment.Items(i).Text.ToString <> "" Then
                        Dim FilesDjinfoss As FileInfo = New FileInfo(listviewAttachment.Items(i).Tag.ToString().Trim())
                        Attaname = Trim(FilesDjinfoss.Name) & "," & Attaname.Trim()
                    End If
                Next i

                ' Commas are removed before the test, so AttachFlag becomes "1" only when at least
                ' one SentItems path was recorded.
                If Replace(Attnamepath.Trim(), ",", "").Trim() <> "" Then
                    MailDataCopy.Item("AttachFlag") = "1"
                End If
                MailDataCopy.Item("Attachment") = Attaname.Trim()
                MailDataCopy.Item("Path") = Attnamepath.Trim()
                MailDataCopy.Item("AttachmentRename") = Attnameonly.Trim()
            End If
            MailDataCopy.Item("Time") = Now.ToString()
            MailDataCopy.Item("MailStatus") = "SentItem"
            ds1.Tables("SentItem").Rows.Add(MailDataCopy)
            ' AcceptChanges is called on the whole dataset here, so both tables are saved to
            ' Mail.xml with no pending changes.
            ds1.AcceptChanges()
            If FilesDjinfo.Exists Then
                FilesDjinfo.Delete()
            End If
            ds1.WriteXml(Application.StartupPath + "\Data\" & emailUid.Trim & "\Mail.xml")
            xtratabMailManagement.Enabled = True
            ClearSendMail()
            ' The outbox button handler is called directly, with no sender or event arguments,
            ' after the form has been cleared.
            cmbOutbox_Click(Nothing, Nothing)
            MyCon.InformationMessage(Message("A96"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        Catch ex As Exception
            ' Any other error during storage or message building re-enables the main form and the
            ' tab control, and shows the exception text. The Outbox row may already be saved at
            ' that point.
            Mainfrm.Enabled = True
            xtratabMailManagement.Enabled = True
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        Finally
            ' Runs on every exit from the outer Try, including the Exit Sub calls inside it.
            optimizeMemory()
        End Try
    End Sub


#End Region

End Class
