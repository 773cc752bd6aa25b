Imports System.Reflection
Imports System.Runtime.ExceptionServices

' Simply Mail, the e-mail account in Preferences and the licence dialog's key request, against the local
' mail servers that tools/mail-servers.sh starts (account recruit@easyrecruit.test; vendor.example mailbox).
<Collection("start")>
Public Class MailTests
    Private Const Account As String = "recruit@easyrecruit.test"
    Private Const RecruitBox As String = "/home/recruit/Maildir"
    Private Const VendorBox As String = "/home/vendor/Maildir"

    ' Preferences: the user picks "Email Server" in the tree and fills the page in for the local account.
    Private Shared Sub FillAccount(ByVal f As frmPref, Optional ByVal password As String = "recruit")
        Dim i As Integer = 0
        Do Until CStr(f.TreeList1.GetNodeByVisibleIndex(i).GetValue(0)) = "Email Server"
            i += 1
        Loop
        f.TreeList1.FocusedNode = f.TreeList1.GetNodeByVisibleIndex(i)
        Click(f.TreeList1)
        f.txtyrname.Text = "Recruit"
        f.txtFromEmailName.Text = "recruit"
        f.txtFromEmailAdd.Text = Account
        f.txtEmailPassword.Text = password
        f.chkSmartHost.Checked = True
        f.txtSmtp.Text = "127.0.0.1"
        f.txtdnsServer.Text = "127.0.0.2"
        f.txtPop3.Text = "127.0.0.1"
        f.txtSmtpPort.Text = "25"
        f.txtPop3Port.Text = "110"
        f.Chk_Leave.Checked = False
    End Sub

    ' The first failure inside a window's answer; thrown again once the window has closed.
    Private Shared failure As Exception

    ' Like hand.Answer, but a failing step closes the window and fails the test.
    Private Shared Sub Answer(Of T As Form)(ByVal hand As UserHand, ByVal act As Action(Of T), Optional ByVal closeAfter As Boolean = True)
        hand.Answer(Of T)(Sub(f)
                              Try
                                  act(f)
                              Catch ex As Exception
                                  If failure Is Nothing Then failure = ex
                              Finally
                                  If closeAfter AndAlso f.Visible Then f.Close()
                              End Try
                          End Sub)
    End Sub

    Private Shared Sub Rethrow()
        Dim ex As Exception = failure
        failure = Nothing
        If ex IsNot Nothing Then ExceptionDispatchInfo.Capture(ex).Throw()
    End Sub

    ' Tools ▸ Preferences as ERMain.miPref_ItemClick opens it; the user fills the account in, then does the rest.
    Private Shared Sub InPreferences(ByVal hand As UserHand, ByVal act As Action(Of frmPref))
        Answer(Of frmPref)(hand, Sub(f)
                                     FillAccount(f)
                                     act(f)
                                 End Sub)
        Dim frmpre As New frmPref
        frmpre.ShowDialog()
        frmpre.Dispose()
        Rethrow()
    End Sub

    ' A fresh program folder with the account saved through Preferences (OK) and an empty mail store.
    Private Shared Function SetUp() As UserHand
        ProgramFolder.Fresh()
        ProgramFolder.Connect()
        Dim store As String = Path.Combine(Application.StartupPath, "Data", Account)
        If Directory.Exists(store) Then Directory.Delete(store, True)
        Dim hand As New UserHand
        InPreferences(hand, Sub(f) f.cmdApply.PerformClick())
        Return hand
    End Function

    ' The main window with the "Simply Mail" tab opened from its toolbar; the user's steps run while it is shown.
    Private Shared Sub InSimplyMail(ByVal hand As UserHand, ByVal steps As Action(Of frmSendMail))
        Mainfrm = New ERMain()
        Answer(Of ERMain)(hand, Sub(f)
                                    f.tbcmdSimplyMail.PerformClick()
                                    steps(DirectCast(f.ctlMain.XtraTabControl1.SelectedTabPage.Controls(0), frmSendMail))
                                End Sub)
        Mainfrm.ShowDialog()
        Mainfrm.Dispose()
        Rethrow()
    End Sub

    ' The file dialog the program opens: the user types the file's path and presses Open.
    Private Shared Sub PickFile(ByVal hand As UserHand, ByVal file As String)
        Dim dialogForm As Type = GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic)
        hand.Answer(dialogForm, Sub(f)
                                    Dim owner As Object = dialogForm.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                                    Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
                                    DirectCast(field("fileNameComboBox"), ComboBox).Text = file
                                    DirectCast(field("openSaveButton"), Button).PerformClick()
                                End Sub)
    End Sub

    ' A click on a control that has no PerformClick (a link label).
    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The mails in a local mailbox (new, or cur once a POP3 session has seen them) holding the mark, once the server
    ' has delivered the expected number (at most 10 s).
    Private Shared Function Delivered(ByVal box As String, ByVal mark As String, ByVal count As Integer) As List(Of String)
        Dim found As New List(Of String)
        For i As Integer = 1 To 100
            found = Directory.GetFiles(Path.Combine(box, "new")).Concat(Directory.GetFiles(Path.Combine(box, "cur"))).Select(Function(p) File.ReadAllText(p)).Where(Function(t) t.Contains(mark)).ToList()
            If found.Count >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return found
    End Function

    ' A mail from Ann with an HTML body and an attachment, waiting on the server (in the local Maildir).
    Private Shared Function WaitingMail(ByVal mark As String, Optional ByVal attachment As String = "resume.txt", Optional ByVal content As String = Nothing) As String
        Dim raw As String = "From: Ann Lee <ann@example.org>" & vbCrLf & "To: " & Account & vbCrLf & "Subject: Application " & mark & vbCrLf &
            "Date: Mon, 14 Dec 2026 09:30:00 +0000" & vbCrLf & "MIME-Version: 1.0" & vbCrLf & "Content-Type: multipart/mixed; boundary=XX" & vbCrLf & vbCrLf &
            "--XX" & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf & vbCrLf & "<html><body><p>My <b>resume</b> is attached.</p></body></html>" & vbCrLf &
            "--XX" & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf & "Content-Disposition: attachment; filename=" & attachment & vbCrLf &
            "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf & Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(If(content, "Resume of Ann " & mark))) & vbCrLf & "--XX--" & vbCrLf
        Dim waiting As String = Path.Combine(RecruitBox, "new", mark & ".eml")
        File.WriteAllText(waiting, raw)
        Process.Start("chown", "recruit:recruit " & waiting).WaitForExit()
        Return waiting
    End Function

    ' Inbox toolbar: Send/Receive ▸ Receive All; then the user clicks Ann's mail in the list.
    Private Shared Sub ReceiveAndClick(ByVal mail As frmSendMail, ByVal mark As String)
        mail.BarEmailManager1.barSubReceived.PerformClick()
        mail.viewInbox.FocusedRowHandle = Enumerable.Range(0, mail.viewInbox.RowCount).Single(Function(h) CStr(mail.viewInbox.GetRowCellValue(h, "Subject")) = "Application " & mark)
    End Sub

    ' The mail store's table as the program last wrote it.
    Private Shared Function Store(ByVal table As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(Application.StartupPath, "Data", Account, "Mail.xml"))
        Return If(ds.Tables.Contains(table), ds.Tables(table), New DataTable)
    End Function

    ' Compose: the user types the recipient, the subject and a bold body, then presses Send.
    Private Shared Sub SendNew(ByVal mail As frmSendMail, ByVal toAddr As String, ByVal subject As String)
        mail.barManagerOutbox.barComposeMail.PerformClick()
        mail.txtTo.Text = toAddr
        mail.rtbsubject.Text = subject
        Dim box As RichTextBox = mail.HtmlEditor1.MailEditor.Controls.OfType(Of RichTextBox).Single()
        box.Text = "Please come at ten."
        box.SelectAll()
        mail.HtmlEditor1.iBold.PerformClick()
        mail.cmdSend.PerformClick()
    End Sub

    ' The menu that the user's right-click opened: the user clicks its "Import Resume".
    Private Shared Sub ImportResumeFromMenu(ByVal menu As DevExpress.XtraBars.PopupMenu)
        Assert.True(menu.GetMenu().Visible)
        menu.GetMenu().Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Import Resume").PerformClick()
    End Sub

    ' The Import Resume window the program opens: once it shows the resume (its load converts the file while the
    ' window is already up, at most 10 s), the user scans, marks the address line (Address ▸ Address1) and saves.
    Private Shared Sub SaveImportedResume(ByVal hand As UserHand)
        hand.Answer(Of ImportResume)(Sub(f)
                                         Dim wait As New Timer With {.Interval = 100}
                                         Dim ticks As Integer = 0
                                         AddHandler wait.Tick, Sub()
                                                                   ticks += 1
                                                                   If Not f.cmdSave.Enabled AndAlso ticks < 100 Then Exit Sub
                                                                   wait.Dispose()
                                                                   Try
                                                                       f.miScan.PerformClick()
                                                                       f.txtres.Select(Math.Max(0, f.txtres.Text.IndexOf("12 Park Street")), 14)
                                                                       f.miAdd1.PerformClick()
                                                                       f.cmdSave.PerformClick()
                                                                   Catch ex As Exception
                                                                       If failure Is Nothing Then failure = ex
                                                                   Finally
                                                                       If f.Visible Then f.Close()
                                                                   End Try
                                                               End Sub
                                         wait.Start()
                                     End Sub)
    End Sub

    <Fact>
    Public Sub PreferencesSaveTheAccountAndTestAccountReachesBothServers()
        UiThread.Run(Sub()
                         ProgramFolder.Fresh()
                         ProgramFolder.Connect()
                         Dim hand As New UserHand
                         InPreferences(hand, Sub(f)
                                                 f.cmdTest.PerformClick()
                                                 f.cmdApply.PerformClick()
                                             End Sub)
                         hand.Dispose()
                         Assert.Equal({Message("A90"), Message("A91")}, hand.Messages)
                         Assert.Equal(Account, MyCon.ExecuteScalar("select email from emailsetting"))
                         Assert.Equal(1, CInt(MyCon.ExecuteScalar("select usesmarthost from emailsetting")))
                         Assert.Equal("recruit", StringSecurity(CStr(MyCon.ExecuteScalar("select psw from emailsetting")), SecurityMethod.DecryptString))
                         Assert.NotEmpty(Delivered(RecruitBox, "Subject: Simply Mail Test Message", 1))
                     End Sub)
    End Sub

    <Fact>
    Public Sub TestAccountWithAWrongPasswordReportsThePop3Login()
        UiThread.Run(Sub()
                         ProgramFolder.Fresh()
                         ProgramFolder.Connect()
                         Dim hand As New UserHand
                         InPreferences(hand, Sub(f)
                                                 f.txtEmailPassword.Text = "wrong"
                                                 f.cmdTest.PerformClick()
                                             End Sub)
                         hand.Dispose()
                         Assert.Equal({Message("A90"), Message("A110")}, hand.Messages)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ComposeAndSendDeliversToToCcAndBccAndFilesTheMailInSentItems()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K2-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         Dim cv As String = Path.Combine(Path.GetTempPath(), mark & "-cv.txt")
                         File.WriteAllText(cv, "Curriculum vitae " & mark)
                         hand.Messages.Clear()
                         InSimplyMail(hand, Sub(mail)
                                                mail.barManagerOutbox.barComposeMail.PerformClick()
                                                mail.txtTo.Text = Account
                                                mail.txtcc.Text = "recruit@mail.easyrecruit.test"
                                                mail.txtBcc.Text = "recruit@localhost.localdomain"
                                                mail.rtbsubject.Text = "Interview " & mark
                                                Dim box As RichTextBox = mail.HtmlEditor1.MailEditor.Controls.OfType(Of RichTextBox).Single()
                                                box.Text = "Please come at ten."
                                                box.SelectAll()
                                                mail.HtmlEditor1.iBold.PerformClick()
                                                PickFile(hand, cv)
                                                Click(mail.linkAddAttach)
                                                Assert.Equal(1, mail.listviewAttachment.Items.Count)
                                                mail.cmdSend.PerformClick()
                                            End Sub)
                         hand.Dispose()
                         Assert.Equal({Message("A96")}, hand.Messages)
                         Dim sent As DataRow = Store("SentItem").Rows.Cast(Of DataRow).Single()
                         Assert.Equal("Interview " & mark, sent("Subject"))
                         Assert.Equal("recruit@mail.easyrecruit.test", sent("Cc"))
                         Assert.Equal(0, Store("Outbox").Rows.Count)
                         Dim copy As String = CStr(sent("Path")).Split(","c)(0)
                         Assert.Equal(File.ReadAllText(cv), File.ReadAllText(copy))
                         ' One transaction each for To, Cc and Bcc; each mail holds the bold body and the file.
                         Dim mails As List(Of String) = Delivered(RecruitBox, "Interview " & mark, 3)
                         Assert.Equal({"recruit@easyrecruit.test", "recruit@localhost.localdomain", "recruit@mail.easyrecruit.test"},
                                      mails.Select(Function(m) Text.RegularExpressions.Regex.Match(m, "X-Original-To: (\S+)").Groups(1).Value).OrderBy(Function(s) s).ToArray())
                         For Each m As String In mails
                             Assert.Matches(New Text.RegularExpressions.Regex("<(b|strong)>Please come at ten\.</(b|strong)>", Text.RegularExpressions.RegexOptions.IgnoreCase), m)
                             Assert.Contains("filename=" & mark & "-cv.txt", m)
                         Next
                     End Sub)
    End Sub

    <Fact>
    Public Sub LicenceKeyRequestArrivesAtTheVendor()
        UiThread.Run(Sub()
                         ProgramFolder.Fresh()
                         ProgramFolder.Connect()
                         Dim invoice As String = "INV-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         Dim closeText As String = ""
                         Dim hand As New UserHand
                         Answer(Of frmLicense)(hand, Sub(f)
                                                        f.rdSelection.SelectedIndex = 1
                                                        f.cmdContinue.PerformClick()
                                                        f.txtfirstname.Text = "Ann"
                                                        f.txtlastname.Text = "Lee"
                                                        f.txtReceiptno.Text = invoice
                                                        f.txtemailFill.Text = Account
                                                        f.chkRead.Checked = True
                                                        f.cmdSubmit.PerformClick()
                                                        closeText = f.cmdSubmit.Text
                                                        f.cmdExit.PerformClick()
                                                    End Sub)
                         Using lic As New frmLicense(3, 1)
                             lic.ShowDialog()
                         End Using
                         Rethrow()
                         hand.Dispose()
                         Assert.Equal({Message("A215") & vbCrLf & Message("A216")}, hand.Messages)
                         Assert.Equal("Close", closeText)
                         ' The request and its Bcc copy, each in its own transaction.
                         Dim mails As List(Of String) = Delivered(VendorBox, "Invoice No.: " & invoice, 2)
                         Assert.Equal({"copy@vendor.example", "registration@vendor.example"},
                                      mails.Select(Function(m) Text.RegularExpressions.Regex.Match(m, "X-Original-To: (\S+)").Groups(1).Value).OrderBy(Function(s) s).ToArray())
                         Assert.All(mails, Sub(m) Assert.Contains("First Name: Ann", m))
                     End Sub)
    End Sub
    <Fact>
    Public Sub ReceiveAllFetchesTheMailIntoTheInboxAndShowsIt()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K4-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         Dim waiting As String = WaitingMail(mark)
                         hand.Messages.Clear()
                         Dim subjectShown As String = "", fromShown As String = "", bodyShown As String = "", attachmentsShown As New List(Of String)
                         InSimplyMail(hand, Sub(mail)
                                                ReceiveAndClick(mail, mark)
                                                subjectShown = mail.lblSubject.Text
                                                fromShown = mail.lblFrom.Text
                                                bodyShown = mail.htmlBody.DocumentHTML
                                                attachmentsShown.AddRange(mail.listAttachmentInbox.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                                            End Sub)
                         hand.Dispose()
                         Assert.Empty(hand.Messages)
                         Dim got As DataRow = Store("Inbox").Rows.Cast(Of DataRow).Single(Function(r) CStr(r("Subject")) = "Application " & mark)
                         Assert.Equal("1", got("AttachFlag"))
                         Assert.Equal("Resume of Ann " & mark, File.ReadAllText(CStr(got("Path")).Split(","c)(0)))
                         Assert.False(File.Exists(waiting))
                         Assert.Equal("Application " & mark, subjectShown)
                         Assert.Contains("ann@example.org", fromShown)
                         Assert.Matches(New Text.RegularExpressions.Regex("<b>resume</b>", Text.RegularExpressions.RegexOptions.IgnoreCase), bodyShown)
                         Assert.Equal({"resume.txt"}, attachmentsShown)
                     End Sub)
    End Sub
    <Fact>
    Public Sub ReplyFillsTheComposeFormFromTheMail()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K6-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         WaitingMail(mark)
                         InSimplyMail(hand, Sub(mail)
                                                ReceiveAndClick(mail, mark)
                                                mail.BarEmailManager1.barReply.PerformClick()
                                                Assert.Equal(0, mail.xtratabMailManagement.SelectedTabPageIndex)
                                                Assert.Equal("ann@example.org", mail.txtTo.Text)
                                                Assert.Equal("Re:Application " & mark, mail.rtbsubject.Text)
                                                Assert.Contains("wrote:", mail.HtmlEditor1.HTMLCode())
                                                Assert.Matches(New Text.RegularExpressions.Regex("<b>resume</b>", Text.RegularExpressions.RegexOptions.IgnoreCase), mail.HtmlEditor1.HTMLCode())
                                            End Sub)
                         hand.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub ForwardSendsTheMailOnWithItsAttachment()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K7-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         WaitingMail(mark)
                         hand.Messages.Clear()
                         InSimplyMail(hand, Sub(mail)
                                                ReceiveAndClick(mail, mark)
                                                mail.BarEmailManager1.barForward.PerformClick()
                                                Assert.Equal("Fwd:Application " & mark, mail.rtbsubject.Text)
                                                mail.txtTo.Text = "recruit@mail.easyrecruit.test"
                                                mail.cmdSend.PerformClick()
                                            End Sub)
                         hand.Dispose()
                         Assert.Equal({Message("A96")}, hand.Messages)
                         Dim fwd As String = Delivered(RecruitBox, "Subject: Fwd:Application " & mark, 1).Single()
                         Assert.Matches("filename=""[^""]*_resume.txt""", fwd)
                         Assert.Contains(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("Resume of Ann " & mark)), fwd)
                         Assert.Matches(New Text.RegularExpressions.Regex("<b>resume</b>", Text.RegularExpressions.RegexOptions.IgnoreCase), fwd)
                     End Sub)
    End Sub

    <Fact>
    Public Sub DeleteMovesTheMailAndItsAttachmentToDeletedItems()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K8-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         WaitingMail(mark)
                         Dim received As String = ""
                         InSimplyMail(hand, Sub(mail)
                                                ReceiveAndClick(mail, mark)
                                                received = CStr(mail.viewInbox.GetRowCellValue(mail.viewInbox.FocusedRowHandle, "Path")).Split(","c)(0)
                                                mail.BarEmailManager1.barDeleted.PerformClick()
                                            End Sub)
                         hand.Dispose()
                         Assert.DoesNotContain(Store("Inbox").Rows.Cast(Of DataRow), Function(r) CStr(r("Subject")) = "Application " & mark)
                         Dim deleted As DataRow = Store("DeletedItems").Rows.Cast(Of DataRow).Single(Function(r) CStr(r("Subject")) = "Application " & mark)
                         Dim moved As String = CStr(deleted("Path")).Split(","c)(0)
                         Assert.False(File.Exists(received))
                         Assert.Equal(Path.Combine(Application.StartupPath, "Data", Account, "DeletedItems", Path.GetFileName(received)), moved.Replace("\", "/"))
                         Assert.Equal("Resume of Ann " & mark, File.ReadAllText(moved))
                     End Sub)
    End Sub
    <Fact>
    Public Sub AMailTheServerRefusesStaysInTheOutbox()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K2x-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         hand.Messages.Clear()
                         InSimplyMail(hand, Sub(mail)
                                                mail.barManagerOutbox.barComposeMail.PerformClick()
                                                mail.txtTo.Text = "noone@easyrecruit.test"
                                                mail.rtbsubject.Text = "Offer " & mark
                                                mail.cmdSend.PerformClick()
                                            End Sub)
                         hand.Dispose()
                         Assert.Equal({Message("A140")}, hand.Messages)
                         Assert.Equal("Offer " & mark, Store("Outbox").Rows.Cast(Of DataRow).Single()("Subject"))
                         Assert.Equal(0, Store("SentItem").Rows.Count)
                     End Sub)
    End Sub

    <Fact>
    Public Sub RemoveAttachmentTakesTheSelectedFileOffTheMail()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim dir As String = Path.Combine(Path.GetTempPath(), "k14" & Guid.NewGuid.ToString("N"))
                         Directory.CreateDirectory(dir)
                         File.WriteAllText(Path.Combine(dir, "cv.txt"), "cv")
                         File.WriteAllText(Path.Combine(dir, "letter.txt"), "letter")
                         Dim left As New List(Of String)
                         InSimplyMail(hand, Sub(mail)
                                                mail.barManagerOutbox.barComposeMail.PerformClick()
                                                For Each f As String In {"cv.txt", "letter.txt"}
                                                    PickFile(hand, Path.Combine(dir, f))
                                                    Click(mail.linkAddAttach)
                                                Next
                                                mail.listviewAttachment.Items(0).Selected = True
                                                Click(mail.linkRemoveAttach)
                                                left.AddRange(mail.listviewAttachment.Items.Cast(Of ListViewItem).Select(Function(i) Path.GetFileName(CStr(i.Tag))))
                                            End Sub)
                         hand.Dispose()
                         Assert.Equal({"letter.txt"}, left)
                     End Sub)
    End Sub

    <Fact>
    Public Sub PrintInTheInboxPrintsTheFocusedMail()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K16p-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         WaitingMail(mark)
                         Dim page As String = Path.Combine(Path.GetTempPath(), "test.html")
                         File.Delete(page)
                         ' The PDF printer writes each job to ~/PDF of the printing user (the home that /etc/passwd gives).
                         Dim pdfs As String = Path.Combine(File.ReadAllLines("/etc/passwd").Select(Function(l) l.Split(":"c)).First(Function(p) p(0) = Environment.UserName)(5), "PDF")
                         Dim since As Date = Now.AddSeconds(-1)
                         InSimplyMail(hand, Sub(mail)
                                                ReceiveAndClick(mail, mark)
                                                mail.BarEmailManager1.barPrint.PerformClick()
                                            End Sub)
                         hand.Dispose()
                         Dim printed As String = File.ReadAllText(page)
                         Assert.Contains("<B>From:</B>""Ann Lee"" ann@example.org</SPAN>", printed)
                         Assert.Contains("<B>Subject:</B>Application " & mark, printed)
                         Assert.Contains("My <b>resume</b> is attached.", printed)
                         Dim job = Function() Directory.Exists(pdfs) AndAlso Directory.GetFiles(pdfs, "*.pdf").Any(Function(f) File.GetLastWriteTime(f) >= since)
                         For i As Integer = 1 To 100
                             If job() Then Exit For
                             Threading.Thread.Sleep(100)
                         Next
                         Assert.True(job(), "no print job in " & pdfs)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ToolbarDeleteEmptiesOutboxSentItemsAndDeletedItems()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K16d-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         hand.MessageAnswer = DialogResult.Yes
                         Dim moved As Integer
                         InSimplyMail(hand, Sub(mail)
                                                SendNew(mail, "noone@easyrecruit.test", "Offer " & mark)
                                                SendNew(mail, Account, "Interview " & mark)
                                                mail.xtratabMailManagement.SelectedTabPageIndex = 3
                                                mail.barManagerOutbox.barDeleted.PerformClick()
                                                mail.xtratabMailManagement.SelectedTabPageIndex = 4
                                                mail.barManagerSentItems.barDeleted.PerformClick()
                                                mail.xtratabMailManagement.SelectedTabPageIndex = 5
                                                moved = mail.viewDeletedItems.RowCount
                                                mail.barManagerDeleteItems.barDeleted.PerformClick()
                                            End Sub)
                         hand.Dispose()
                         Assert.Equal({Message("A140"), Message("A96"), Message("A76")}, hand.Messages)
                         Assert.Equal(2, moved)
                         Assert.Equal(0, Store("Outbox").Rows.Count)
                         Assert.Equal(0, Store("SentItem").Rows.Count)
                         Assert.Equal(1, Store("DeletedItems").Rows.Count)
                     End Sub)
    End Sub

    <Fact>
    Public Sub DelInTheAttachmentListRemovesTheSelectedFile()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim cv As String = Path.Combine(Path.GetTempPath(), "k16" & Guid.NewGuid.ToString("N") & ".txt")
                         File.WriteAllText(cv, "cv")
                         Dim left As Integer = -1
                         InSimplyMail(hand, Sub(mail)
                                                mail.barManagerOutbox.barComposeMail.PerformClick()
                                                PickFile(hand, cv)
                                                Click(mail.linkAddAttach)
                                                mail.listviewAttachment.Items(0).Selected = True
                                                GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mail.listviewAttachment, {New KeyEventArgs(Keys.Delete)})
                                                left = mail.listviewAttachment.Items.Count
                                            End Sub)
                         hand.Dispose()
                         Assert.Equal(0, left)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ToCcAndBccPickedFromTheAddressBookAreSentTo()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K16a-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, email, cflag) values (1, 0, 'Ann', 'recruit@easyrecruit.test', 1)")
                         MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, email, cflag) values (2, 0, 'Ben', 'recruit@mail.easyrecruit.test', 1)")
                         MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, email, cflag) values (3, 0, 'Cal', 'recruit@localhost.localdomain', 1)")
                         hand.Messages.Clear()
                         InSimplyMail(hand, Sub(mail)
                                                mail.barManagerOutbox.barComposeMail.PerformClick()
                                                ' The user ticks Ann in the To column, Ben in Cc and Cal in Bcc, then OK.
                                                Answer(Of FrmDialogForm)(hand, Sub(d)
                                                                                   Dim book As frmEmailAddressBook = DirectCast(d.MainPnl.Controls(0), frmEmailAddressBook)
                                                                                   book.viewAddressBook.SetRowCellValue(0, "TO1", 1)
                                                                                   book.viewAddressBook.SetRowCellValue(1, "CC", 1)
                                                                                   book.viewAddressBook.SetRowCellValue(2, "BCC", 1)
                                                                                   Click(book.cmdOK)
                                                                               End Sub)
                                                GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mail.lnkCC, {New LinkLabelLinkClickedEventArgs(mail.lnkCC.Links(0))})
                                                mail.rtbsubject.Text = "Interview " & mark
                                                mail.cmdSend.PerformClick()
                                            End Sub)
                         hand.Dispose()
                         Assert.Equal({Message("A96")}, hand.Messages)
                         Dim mails As List(Of String) = Delivered(RecruitBox, "Interview " & mark, 3)
                         Assert.Equal({"recruit@easyrecruit.test", "recruit@localhost.localdomain", "recruit@mail.easyrecruit.test"},
                                      mails.Select(Function(m) Text.RegularExpressions.Regex.Match(m, "X-Original-To: (\S+)").Groups(1).Value).OrderBy(Function(s) s).ToArray())
                         Assert.All(mails, Sub(m) Assert.Contains("Cc: recruit@mail.easyrecruit.test", m))
                     End Sub)
    End Sub

    <Fact>
    Public Sub ImportResumeFromAMailAndFromAnAttachmentMakesCandidates()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K16r-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         WaitingMail(mark & "a", "asha.doc", ResumeEditorInstallerTests.ResumeRtf)
                         WaitingMail(mark & "b", "ravi.docx", ResumeEditorInstallerTests.ResumeRtf.Replace("Asha Verma", "Ravi Kumar").Replace("asha.verma", "ravi.kumar"))
                         WaitingMail(mark & "c", "meera.docx", ResumeEditorInstallerTests.ResumeRtf.Replace("Asha Verma", "Meera Shah").Replace("asha.verma", "meera.shah"))
                         hand.Messages.Clear()
                         ' Started as the user starts it (the import form takes the date format that the start reads).
                         ProgramFolder.InMainWindow(hand, Sub(main)
                                                main.tbcmdSimplyMail.PerformClick()
                                                Dim mail = DirectCast(main.ctlMain.XtraTabControl1.SelectedTabPage.Controls(0), frmSendMail)
                                                ' Right-click on Asha's mail ▸ Import Resume.
                                                ReceiveAndClick(mail, mark & "a")
                                                SaveImportedResume(hand)
                                                VacancyInterviewInvoiceTests.ClickCell(mail.gridInbox, mail.viewInbox.FocusedRowHandle, "Subject", button:=MouseButtons.Right)
                                                ImportResumeFromMenu(mail.PopupMenu1)
                                                ' Back in Simply Mail: Meera's resume is a .docx, right-click on her mail ▸ Import Resume.
                                                Mainfrm.tbcmdSimplyMail.PerformClick()
                                                mail = DirectCast(main.ctlMain.XtraTabControl1.SelectedTabPage.Controls(0), frmSendMail)
                                                ReceiveAndClick(mail, mark & "c")
                                                SaveImportedResume(hand)
                                                VacancyInterviewInvoiceTests.ClickCell(mail.gridInbox, mail.viewInbox.FocusedRowHandle, "Subject", button:=MouseButtons.Right)
                                                ImportResumeFromMenu(mail.PopupMenu1)
                                                ' Back in Simply Mail: right-click on Ravi's attachment ▸ Import Resume.
                                                Mainfrm.tbcmdSimplyMail.PerformClick()
                                                ReceiveAndClick(mail, mark & "b")
                                                SaveImportedResume(hand)
                                                mail.listAttachmentInbox.SelectedIndex = 0
                                                GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mail.listAttachmentInbox, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
                                                ImportResumeFromMenu(mail.popupAttachInbox)
                                            End Sub)
                         Rethrow()
                         hand.Dispose()
                         Assert.Empty(hand.Messages)
                         Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from candidate where fname='Asha' and email1='asha.verma@mail.test'"))
                         Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from candidate where fname='Ravi' and email1='ravi.kumar@mail.test'"))
                         Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from candidate where fname='Meera' and email1='meera.shah@mail.test'"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnreadMailsAreBoldInTheInbox()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K16b-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         WaitingMail(mark & "a")
                         WaitingMail(mark & "b")
                         Dim bold As New List(Of Boolean)
                         InSimplyMail(hand, Sub(mail)
                                                ReceiveAndClick(mail, mark & "a")
                                                ' The grid formats the Subject cell of each row as it paints it.
                                                Dim dgv As DataGridView = VacancyInterviewInvoiceTests.FindGrid(mail.gridInbox)
                                                For Each m In {mark & "a", mark & "b"}
                                                    Dim row As Integer = Enumerable.Range(0, mail.viewInbox.RowCount).Single(Function(h) CStr(mail.viewInbox.GetRowCellValue(h, "Subject")) = "Application " & m)
                                                    Dim e As New DataGridViewCellFormattingEventArgs(mail.viewInbox.Columns.IndexOf(mail.viewInbox.Columns("Subject")), row, "", GetType(String), New DataGridViewCellStyle)
                                                    GetType(DataGridView).GetMethod("OnCellFormatting", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {e})
                                                    bold.Add(e.CellStyle.Font IsNot Nothing AndAlso e.CellStyle.Font.Bold)
                                                Next
                                            End Sub)
                         hand.Dispose()
                         Assert.Equal({False, True}, bold)
                     End Sub)
    End Sub

    <Fact>
    Public Sub SendAllSendsAnOutboxMailAsHtml()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K16s-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         ' No server answers on the SMTP port the user first typed, so the mail waits in the Outbox.
                         InPreferences(hand, Sub(f)
                                                 f.txtSmtpPort.Text = "2525"
                                                 f.cmdApply.PerformClick()
                                             End Sub)
                         InSimplyMail(hand, Sub(mail) SendNew(mail, Account, "Offer " & mark))
                         InPreferences(hand, Sub(f) f.cmdApply.PerformClick())
                         hand.Messages.Clear()
                         InSimplyMail(hand, Sub(mail)
                                                mail.xtratabMailManagement.SelectedTabPageIndex = 3
                                                mail.barManagerOutbox.barSubSend.PerformClick()
                                            End Sub)
                         hand.Dispose()
                         Assert.Empty(hand.Messages)
                         Assert.Equal(0, Store("Outbox").Rows.Count)
                         Dim sent As String = Delivered(RecruitBox, "Subject: Offer " & mark, 1).Single()
                         Assert.Contains("Content-Type: text/html", sent)
                         Assert.Matches(New Text.RegularExpressions.Regex("<(b|strong)>Please come at ten\.</(b|strong)>", Text.RegularExpressions.RegexOptions.IgnoreCase), sent)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AnInboxAttachmentOpensOnTheDesktop()
        UiThread.Run(Sub()
                         Dim hand As UserHand = SetUp()
                         Dim mark As String = "K16o-" & Guid.NewGuid.ToString("N").Substring(0, 8)
                         WaitingMail(mark)
                         Dim received As String = ""
                         Using opener As New DesktopOpener
                             InSimplyMail(hand, Sub(mail)
                                                    ReceiveAndClick(mail, mark)
                                                    received = CStr(mail.viewInbox.GetRowCellValue(mail.viewInbox.FocusedRowHandle, "Path")).Split(","c)(0)
                                                    mail.listAttachmentInbox.SelectedIndex = 0
                                                    ' A double-click on the attachment, then right-click ▸ Open.
                                                    Dim raise = Sub(name As String, e As EventArgs) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mail.listAttachmentInbox, {e})
                                                    raise("OnDoubleClick", EventArgs.Empty)
                                                    raise("OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                                                    mail.popupAttachInbox.GetMenu().Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "&Open").PerformClick()
                                                End Sub)
                             Assert.Equal({received.Replace("\", "/"), received.Replace("\", "/")}, opener.Opened(2))
                         End Using
                         hand.Dispose()
                     End Sub)
    End Sub
End Class
