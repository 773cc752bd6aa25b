Imports System.Reflection
Imports System.Drawing

' Candidates, clients and contacts, as a user works them from the main window's tabs.
<Collection("start")>
Public Class CandidateClientContactTests
    Private hand As UserHand

    ' Starts the program as a user does (trial, admin login) and, once the main window is up,
    ' lets act work in it; the window is closed afterwards.
    Private Sub InMain(ByVal act As Action(Of ERMain))
        hand = New UserHand
        ProgramFolder.InMainWindow(hand, act)
        hand.Dispose()
    End Sub

    ' The module control in the selected tab of the main window.
    Private Function Tab(Of T As Control)(ByVal main As ERMain) As T
        Return DirectCast(main.ctlMain.XtraTabControl1.SelectedTabPage.Controls(0), T)
    End Function

    ' The user double-clicks a control (opens the lookup of a text box, edits a grid row).
    Private Sub DoubleClick(ByVal c As Object)
        c.GetType.GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The user picks the entry named name in the lookup list that opens next.
    Private Sub Pick(ByVal name As String)
        hand.Answer(Of frmPopUp)(Sub(f)
                                     For i As Integer = 0 To f.viewPopup.RowCount - 1
                                         If CStr(f.viewPopup.GetRowCellValue(i, f.viewPopup.Columns(1))) = name Then f.viewPopup.FocusedRowHandle = i
                                     Next
                                     f.cmdOK.PerformClick()
                                 End Sub)
    End Sub

    ' The hosted editor of the next FrmDialogForm gets act.
    Private Sub InDialog(Of T As Control)(ByVal act As Action(Of T))
        hand.Answer(Of FrmDialogForm)(Sub(f)
                                          act(DirectCast(f.MainPnl.Controls(0), T))
                                          ' A dialog its save did not close is closed by the user.
                                          If f.DialogResult = DialogResult.None AndAlso f.Visible Then f.Close()
                                      End Sub)
    End Sub

    ' No message box came up (the text of any that did is shown).
    Private Sub NoMessages()
        Assert.True(hand.Messages.Count = 0, String.Join(vbLf, hand.Messages.Select(Function(m) "[" & m & "]").ToArray()))
    End Sub

    ' The user double-clicks the given row of a grid.
    Private Sub DoubleClickRow(ByVal grid As Control, ByVal row As Integer)
        Dim dgv As DataGridView = Nothing
        Dim look As New Queue(Of Control)({grid})
        While dgv Is Nothing
            Dim c As Control = look.Dequeue()
            dgv = TryCast(c, DataGridView)
            For Each k As Control In c.Controls : look.Enqueue(k) : Next
        End While
        Dim cell As DataGridViewCell = dgv.Rows(row).Cells.Cast(Of DataGridViewCell).OrderBy(Function(x) x.OwningColumn.DisplayIndex).First(Function(x) x.Visible)
        Dim r As Rectangle = dgv.GetCellDisplayRectangle(cell.ColumnIndex, row, False)
        Dim one As New MouseEventArgs(MouseButtons.Left, 1, r.X + 3, r.Y + 3, 0)
        Dim two As New MouseEventArgs(MouseButtons.Left, 2, r.X + 3, r.Y + 3, 0)
        Dim raise = Sub(name As String, e As EventArgs) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {e})
        raise("OnMouseDown", one) : raise("OnMouseUp", one)
        raise("OnMouseDown", two) : raise("OnDoubleClick", two) : raise("OnMouseUp", two)
    End Sub

    ' The next report preview: the text on its pages goes to check, then the user closes it.
    Private Sub Preview(ByVal check As Action(Of Integer, String))
        hand.Answer(Of Form)(Sub(f)
                                 Dim pc = f.Controls.OfType(Of DevExpress.XtraPrinting.Control.PrintControl).First()
                                 Dim pages = pc.PrintingSystem.Pages
                                 check(pages.Count, String.Join(vbLf, pages.SelectMany(Function(pg) pg.Bricks).Select(Function(b) b.Text)))
                                 f.Close()
                             End Sub)
    End Sub

    ' A candidate as the editor saves one (London, Middle Management, permanent), with its contact row.
    Private Sub NewCandidate(ByVal code As Integer, ByVal fname As String, ByVal lname As String)
        MyCon.ExecuteNonQuery("insert into candidate (cntcode, prefix, fname, lname, dob, gender, maritalstatus, cadd1, cadd2, cadd3, ccity, cstate, ccountry, cpincode, hphone1, ophone1, mobile1, email1, crossref, recdate, status, resumepath, totexpyr, prtctc, expctc, dflag, mname, cposlvl) " &
                              "values (" & code & ", 'Mr.', '" & fname & "', '" & lname & "', '1990-01-01', 'Male', 'Single', '1 Road', '', '', 92, 82, 72, '', '', '', '', '" & fname.ToLower & "@mail.test', '2,', current_date, 'Available', '', '3', 0, 0, 1, 'VB', 51)")
        MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, lname, email, cflag) values (" & (100 + code) & ", " & code & ", '" & fname & " " & lname & "', 'Experienced', '" & fname.ToLower & "@mail.test', 2)")
    End Sub

    ' The Contacts tab, as the toolbar opens it (its list needs the agency's e-mail address set).
    Private Function OpenContacts(ByVal main As ERMain) As frmEmailAddressBook
        main.tbcmdContacts.PerformClick()
        Return Tab(Of frmEmailAddressBook)(main)
    End Function

    ' Focuses the row whose field has the value.
    Private Sub FocusRow(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal field As String, ByVal value As Object)
        For i As Integer = 0 To view.RowCount - 1
            If view.GetRowCellValue(i, field).Equals(value) Then view.FocusedRowHandle = i : Return
        Next
        Throw New Exception(field & " " & value.ToString & " not listed")
    End Sub

    ' The user brings up the tab pages a control sits on.
    Private Sub ShowPages(ByVal c As Control)
        While c IsNot Nothing
            Dim page = TryCast(c, DevExpress.XtraTab.XtraTabPage)
            If page IsNot Nothing Then DirectCast(page.Parent, DevExpress.XtraTab.XtraTabControl).SelectedTabPage = page
            c = c.Parent
        End While
    End Sub

    ' The user clicks a button, first bringing up the tab page it sits on.
    Private Sub Click(ByVal b As Button)
        ShowPages(b)
        b.Focus()
        b.PerformClick()
    End Sub

    ' A client as the editor saves one (London, Information Technology), with one contact person.
    Private Sub NewClient(ByVal code As Integer, ByVal name As String, ByVal contact As String)
        MyCon.ExecuteNonQuery("insert into client (clcode, clname, indtypcd, add1, add2, add3, city, state, country, pincode, phone1, fax, email1, website, entrydt, dflag) " &
                              "values (" & code & ", '" & name & "', 40, '2 Street', '', '', 92, 82, 72, '', '020 1', '', 'info@" & name.ToLower & ".test', '', current_date, 1)")
        MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, lname, email, cflag) values (" & (200 + code) & ", " & code & ", '" & contact & "', 'Buyer', 'buyer@" & name.ToLower & ".test', 0)")
    End Sub

    <Fact>
    Public Sub AddACandidateWithEducationAndExperience()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            InMain(Sub(main)
                       main.tbcmdCandidate.PerformClick()
                       Dim list As FrmCandidateList = Tab(Of FrmCandidateList)(main)
                       InDialog(Of frmCandidate)(Sub(c)
                                                     c.txtFName.Text = "Ann"
                                                     c.txtLName.Text = "Lee"
                                                     c.txtEmail.Text = "ann.lee@mail.test"
                                                     c.txtAdd1.Text = "1 High St"
                                                     Pick("London")
                                                     DoubleClick(c.txtCity1)
                                                     Pick("Middle Management")
                                                     DoubleClick(c.txtPoslvl)
                                                     c.lstWorkType.SetItemChecked(2, True)
                                                     c.txtExperience.Text = "5"
                                                     c.XtraTabControl1.SelectedTabPageIndex = 1
                                                     InDialog(Of frmEducationEntry)(Sub(ed)
                                                                                        Pick("M.Sc.")
                                                                                        DoubleClick(ed.txtQual)
                                                                                        Pick("Computer Science")
                                                                                        DoubleClick(ed.txtMajSub)
                                                                                        Pick("Other")
                                                                                        DoubleClick(ed.txtInstitute)
                                                                                        ed.txtYearPass.Text = "2010"
                                                                                        Click(ed.cmdSave)
                                                                                    End Sub)
                                                     Click(c.cmdEduAdd)
                                                     InDialog(Of frmExperienceEntry)(Sub(ex)
                                                                                         ex.txtCompany.Text = "Acme"
                                                                                         ex.txtjobTitle.Text = "Engineer"
                                                                                         ex.txtLocation.Text = "Leeds"
                                                                                         ex.dtpJoinDate.EditValue = #1/1/2015#
                                                                                         ex.dtpLeaveDate.EditValue = #6/30/2020#
                                                                                         Pick("Information Technology")
                                                                                         DoubleClick(ex.txtIndustry)
                                                                                         Click(ex.cmdSave)
                                                                                     End Sub)
                                                     Click(c.cmdExpAdd)
                                                     Click(c.cmdSave)
                                                 End Sub)
                       list.cmdAdd.PerformClick()
                       Assert.Equal(1, list.viewCand.RowCount)
                       Assert.Equal("Ann Lee", list.viewCand.GetFocusedRowCellValue("CNAME"))
                   End Sub)
            NoMessages()
            Dim code As Object = MyCon.ExecuteScalar("select cntcode from candidate where fname='Ann' and lname='Lee' and dflag=1")
            Assert.Equal("2,", MyCon.ExecuteScalar("select crossref from candidate where cntcode=" & code))
            Assert.Equal("Ann Lee", MyCon.ExecuteScalar("select fname from contactmaster where cflag=2 and refid=" & code))
            Assert.Equal("2010", MyCon.ExecuteScalar("select e.passmon from candidate_edu e join miscmst m on m.code=e.institute where m.name='Other' and e.cntcode=" & code))
            Assert.Equal("Engineer", MyCon.ExecuteScalar("select x.positin from candidate_exp x join miscmst m on m.code=x.indtype where m.name='Information Technology' and x.cntcode=" & code))
                     End Sub)
    End Sub

    <Fact>
    Public Sub BrowseCandidatesShowsTheFocusedOnesFileAndRefreshFindsNewOnes()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewCandidate(1, "Bob", "Ray")
            MyCon.ExecuteNonQuery("insert into candidate_edu (trnno, cntcode, degree, coursetype, majorsub, institute, passmon) values (1, 1, 13, 'Full Time', 20, 30, '2012')")
            InMain(Sub(main)
                       main.tbcmdCandidate.PerformClick()
                       Dim list As FrmCandidateList = Tab(Of FrmCandidateList)(main)
                       Assert.Equal("Total Candidates: 1", list.lblTotal.Text)
                       Assert.Equal("Mr. Bob Ray", list.txtName.Properties.Value)
                       Assert.Equal("London", list.txtCity.Properties.Value)
                       Assert.Equal("B.Sc.", list.viewEducation.GetRowCellValue(0, "DEGR"))
                       NewCandidate(2, "Cy", "Fox")
                       list.cmdReset.PerformClick()
                       Assert.Equal(2, list.viewCand.RowCount)
                       Assert.Equal("Total Candidates: 2", list.lblTotal.Text)
                   End Sub)
            NoMessages()
                     End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickingACandidateEditsIt()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewCandidate(1, "Bob", "Ray")
            InMain(Sub(main)
                       main.tbcmdCandidate.PerformClick()
                       Dim list As FrmCandidateList = Tab(Of FrmCandidateList)(main)
                       InDialog(Of frmCandidate)(Sub(c)
                                                     Assert.Equal("Bob", c.txtFName.Text)
                                                     Assert.True(c.lstWorkType.GetItemChecked(2))
                                                     c.txtLName.Text = "Rayner"
                                                     c.txtEmail.Text = "bob.rayner@mail.test"
                                                     Click(c.cmdSave)
                                                 End Sub)
                       DoubleClickRow(list.grdCand, 0)
                       Assert.Equal("Bob Rayner", list.viewCand.GetFocusedRowCellValue("CNAME"))
                   End Sub)
            NoMessages()
            Assert.Equal("bob.rayner@mail.test", MyCon.ExecuteScalar("select email1 from candidate where cntcode=1"))
            Assert.Equal("Bob Rayner", MyCon.ExecuteScalar("select fname from contactmaster where cflag=2 and refid=1"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from contactmaster where refid=1"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub DeleteACandidateUnlessShortlistedOnAnOpenVacancy()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewCandidate(1, "Bob", "Ray")
            NewCandidate(2, "Cy", "Fox")
            ' Client 1's contact person has the same REFID as candidate 1.
            NewClient(1, "Acme", "Jane Doe")
            MyCon.ExecuteNonQuery("insert into vacancy (rqpcode, clcode, rqposition, dflag) values (1, 1, 'Clerk', 1)")
            MyCon.ExecuteNonQuery("insert into shortlisted (trnno, clcode, rqclcode, cntcode, curstatus) values (1, 1, 1, 2, 1)")
            InMain(Sub(main)
                       main.tbcmdCandidate.PerformClick()
                       Dim list As FrmCandidateList = Tab(Of FrmCandidateList)(main)
                       hand.MessageAnswer = DialogResult.Yes
                       For Each code As Integer In {2, 1}
                           For i As Integer = 0 To list.viewCand.RowCount - 1
                               If CInt(list.viewCand.GetRowCellValue(i, "CODE")) = code Then list.viewCand.FocusedRowHandle = i
                           Next
                           list.cmdDelete.PerformClick()
                       Next
                       Assert.Equal(1, list.viewCand.RowCount)
                       Assert.Equal("Cy Fox", list.viewCand.GetFocusedRowCellValue("CNAME"))
                   End Sub)
            Assert.Equal({Message("A124"), Message("A97")}, hand.Messages)
            Assert.Equal(0, MyCon.ExecuteScalar("select dflag from candidate where cntcode=1"))
            Assert.Equal(0, MyCon.ExecuteScalar("select count(*) from contactmaster where refid=1 and cflag=2"))
            Assert.Equal("Jane Doe", MyCon.ExecuteScalar("select fname from contactmaster where refid=1 and cflag=0"))
            Assert.Equal(1, MyCon.ExecuteScalar("select dflag from candidate where cntcode=2"))
                     End Sub)
    End Sub

    ' Candidate Information: a click on the (read-only) e-mail link opens Simply Mail addressed to the candidate.
    <Fact>
    Public Sub TheEmailLinkInACandidatesDetailsOpensAMailToThem()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            MyCon.ExecuteNonQuery("insert into emailsetting (smtpserver, pop3server, userid, email, psw, pop3port, smtpport, leaveonserver, usesmarthost, yourname) " &
                                  "values ('127.0.0.1', '127.0.0.1', 'recruit', 'me@agency.test', '" & StringSecurity("recruit", SecurityMethod.EncryptString) & "', 110, 25, 0, 1, 'Recruit')")
            NewCandidate(1, "Bob", "Ray")
            InMain(Sub(main)
                       main.tbcmdCandidate.PerformClick()
                       Dim list As FrmCandidateList = Tab(Of FrmCandidateList)(main)
                       list.XtraTabControl1.SelectedTabPage = list.XtraTabPage2
                       Dim look As New Queue(Of Control)({list.vgrdUser}), link As DevExpress.XtraEditors.HyperLinkEdit = Nothing
                       While link Is Nothing
                           Dim c As Control = look.Dequeue()
                           link = TryCast(c, DevExpress.XtraEditors.HyperLinkEdit)
                           For Each k As Control In c.Controls : look.Enqueue(k) : Next
                       End While
                       ' The user clicks the link's text; a disabled editor takes no click.
                       Dim box As TextBox = link.Controls.OfType(Of TextBox).Single()
                       If box.CanSelect Then box.GetType.GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                       Assert.Equal("bob@mail.test", Tab(Of frmSendMail)(main).txtTo.Text)
                   End Sub)
            NoMessages()
                     End Sub)
    End Sub

    <Fact>
    Public Sub PrintTheCandidateList()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewCandidate(1, "Bob", "Ray")
            NewCandidate(2, "Cy", "Fox")
            InMain(Sub(main)
                       main.tbcmdCandidate.PerformClick()
                       Dim list As FrmCandidateList = Tab(Of FrmCandidateList)(main)
                       Dim pages As Integer, text As String = ""
                       Preview(Sub(n, t)
                                   pages = n
                                   text = t
                               End Sub)
                       list.cmdPrint.PerformClick()
                       Assert.Equal(1, pages)
                       Assert.Contains("Bob Ray", text)
                       Assert.Contains("cy@mail.test", text)
                   End Sub)
            NoMessages()
                     End Sub)
    End Sub

    <Fact>
    Public Sub AddAClientWithAContactPersonAndAFollowUp()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            MyCon.ExecuteNonQuery("insert into emailsetting (email) values ('me@agency.test')")
            InMain(Sub(main)
                       main.tbcmdCompany.PerformClick()
                       Dim list As frmClientMain = Tab(Of frmClientMain)(main)
                       InDialog(Of frmClient)(Sub(c)
                                                  c.txtCompany.Text = "Globex"
                                                  Pick("Information Technology")
                                                  DoubleClick(c.txtIndustryType)
                                                  c.txtAdd1.Text = "5 Main Road"
                                                  Pick("London")
                                                  DoubleClick(c.txtCity)
                                                  ' A new contact person made in the address book and ticked there.
                                                  InDialog(Of frmEmailAddressBook)(Sub(book)
                                                                                       hand.Answer(Of frmAddress)(Sub(a)
                                                                                                                      a.txtName.Text = "Jane Doe"
                                                                                                                      a.txtJobTitle.Text = "HR Lead"
                                                                                                                      a.txtEmail.Text = "jane@globex.test"
                                                                                                                      Click(a.cmdSave)
                                                                                                                  End Sub)
                                                                                       book.cmdAdd.PerformClick()
                                                                                       book.viewAddressBook.SetRowCellValue(book.viewAddressBook.FocusedRowHandle, "TO1", 1)
                                                                                       Click(book.cmdOK)
                                                                                   End Sub)
                                                  Click(c.cmdContactAdd)
                                                  Assert.Equal("Jane Doe", c.viewContact.GetRowCellValue(0, "FNAME"))
                                                  hand.Answer(Of frmFollowUpContractEntry)(Sub(f)
                                                                                               f.dtpFolDate.EditValue = #3/10/2031#
                                                                                               f.txtFolRemark.Text = "Call about roles"
                                                                                               Click(f.cmdFolSave)
                                                                                           End Sub)
                                                  c.XtraTabControl1.SelectedTabPageIndex = 1
                                                  c.barFollowup.PerformClick()
                                                  Click(c.cmdGenSave)
                                              End Sub)
                       list.barAdd.PerformClick()
                       Assert.Equal("Globex", list.viewClient.GetFocusedRowCellValue("CLNAME"))
                   End Sub)
            NoMessages()
            Dim code As Object = MyCon.ExecuteScalar("select clcode from client where clname='Globex' and dflag=1 and indtypcd=40 and city=92")
            Assert.Equal(0, MyCon.ExecuteScalar("select cflag from contactmaster where fname='Jane Doe' and refid=" & code))
            Assert.Equal("Call about roles", MyCon.ExecuteScalar("select remark from client_followup where flag=0 and follupdt='2031-03-10' and clcode=" & code))
            Assert.Equal(#3/10/2031 9:00:00 AM#, MyCon.ExecuteScalar("select starttime from appointments where flowstatus=2 and fkkey=" & code))
                     End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickingAClientEditsItAndAddsAContract()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewClient(1, "Acme", "Jane Doe")
            InMain(Sub(main)
                       main.tbcmdCompany.PerformClick()
                       Dim list As frmClientMain = Tab(Of frmClientMain)(main)
                       InDialog(Of frmClient)(Sub(c)
                                                  Assert.Equal("Acme", c.txtCompany.Text)
                                                  Assert.Equal("London", c.txtCity.Text)
                                                  c.txtPhone.Text = "020 7946 0000"
                                                  hand.Answer(Of frmFollowUpContractEntry)(Sub(f)
                                                                                               Pick("Jane Doe")
                                                                                               DoubleClick(f.txtSignedBy)
                                                                                               f.dtpStartDate.EditValue = #1/1/2031#
                                                                                               f.dtpEndDate.EditValue = #12/31/2031#
                                                                                               f.txtConRemark.Text = "Framework"
                                                                                               Click(f.cmdConSave)
                                                                                           End Sub)
                                                  Click(c.cmdConAdd)
                                                  Click(c.cmdGenSave)
                                              End Sub)
                       DoubleClickRow(list.grdClient, 0)
                   End Sub)
            NoMessages()
            Assert.Equal("020 7946 0000", MyCon.ExecuteScalar("select phone1 from client where clcode=1"))
            Assert.Equal(201, MyCon.ExecuteScalar("select contrsign from client_contract where clcode=1 and contrstdt='2031-01-01' and contrendt='2031-12-31' and remark='Framework'"))
            Assert.Equal(#12/28/2031 9:00:00 AM#, MyCon.ExecuteScalar("select starttime from appointments where flowstatus=3 and fkkey=1"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAClientUnlessItHasAnOpenVacancy()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewClient(1, "Acme", "Jane Doe")
            NewClient(2, "Initech", "Tom Hill")
            MyCon.ExecuteNonQuery("insert into vacancy (rqpcode, clcode, rqposition, dflag) values (1, 2, 'Clerk', 1)")
            InMain(Sub(main)
                       main.tbcmdCompany.PerformClick()
                       Dim list As frmClientMain = Tab(Of frmClientMain)(main)
                       hand.MessageAnswer = DialogResult.Yes
                       For Each code As Integer In {2, 1}
                           For i As Integer = 0 To list.viewClient.RowCount - 1
                               If CInt(list.viewClient.GetRowCellValue(i, "CLCODE")) = code Then list.viewClient.FocusedRowHandle = i
                           Next
                           list.barDelete.PerformClick()
                       Next
                       Assert.Equal(1, list.viewClient.RowCount)
                       Assert.Equal("Initech", list.viewClient.GetFocusedRowCellValue("CLNAME"))
                   End Sub)
            Assert.Equal({Message("A123"), Message("A97")}, hand.Messages)
            Assert.Equal(0, MyCon.ExecuteScalar("select dflag from client where clcode=1"))
            Assert.Equal(1, MyCon.ExecuteScalar("select cflag from contactmaster where cid=201 and refid=0"))
            Assert.Equal(1, MyCon.ExecuteScalar("select dflag from client where clcode=2"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub BrowseClientsShowsTheFocusedOnesFileAndRefreshFindsNewOnes()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewClient(1, "Acme", "Jane Doe")
            MyCon.ExecuteNonQuery("insert into vacancy (rqpcode, clcode, rqposition, rqlevel, rqposloc, noofpos, dflag) values (1, 1, 'Clerk', 51, 92, 2, 1)")
            InMain(Sub(main)
                       main.tbcmdCompany.PerformClick()
                       Dim list As frmClientMain = Tab(Of frmClientMain)(main)
                       Assert.Equal("Acme", list.txtName.Properties.Value)
                       Assert.Equal("Middle Management", list.viewPositionlst.GetRowCellValue(0, "LEVEL11"))
                       Assert.Equal("London", list.viewPositionlst.GetRowCellValue(0, "LOCATION"))
                       Assert.Equal("London", list.txtCity.Properties.Value)
                       Assert.Equal("Jane Doe", list.viewContact.GetRowCellValue(0, "FNAME"))
                       NewClient(2, "Initech", "Tom Hill")
                       ' Refresh drops the filter typed in the list, and the total follows.
                       list.viewClient.SetRowCellValue(DevExpress.XtraGrid.GridControl.AutoFilterRowHandle, "CLNAME", "Ac")
                       list.cmdReset.PerformClick()
                       Assert.Equal(2, list.viewClient.RowCount)
                       Assert.Equal("Total Clients:  2", list.lblTotal.Text)
                   End Sub)
            NoMessages()
                     End Sub)
    End Sub

    <Fact>
    Public Sub PrintTheClientList()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewClient(1, "Acme", "Jane Doe")
            NewClient(2, "Initech", "Tom Hill")
            InMain(Sub(main)
                       main.tbcmdCompany.PerformClick()
                       Dim list As frmClientMain = Tab(Of frmClientMain)(main)
                       Dim pages As Integer, text As String = ""
                       Preview(Sub(n, t)
                                   pages = n
                                   text = t
                               End Sub)
                       list.barPrint.PerformClick()
                       Assert.Equal(1, pages)
                       Assert.Contains("Initech", text)
                       Assert.Contains("info@acme.test", text)
                   End Sub)
            NoMessages()
                     End Sub)
    End Sub

    <Fact>
    Public Sub BrowseAndFilterContactsByTypeAndRefresh()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewCandidate(1, "Bob", "Ray")
            NewClient(1, "Acme", "Jane Doe")
            MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, lname, email, cflag) values (300, 0, 'Olga Other', 'Advisor', 'olga@mail.test', 1)")
            InMain(Sub(main)
                       ' Without the agency's e-mail address the list stays empty.
                       Dim book As frmEmailAddressBook = OpenContacts(main)
                       Assert.Equal({Message("A11")}, hand.Messages)
                       Assert.Equal(0, book.viewAddressBook.RowCount)
                       main.ctlMain.XtraTabControl1.TabPages.Remove(main.ctlMain.XtraTabControl1.SelectedTabPage)
                       MyCon.ExecuteNonQuery("insert into emailsetting (email) values ('me@agency.test')")
                       book = OpenContacts(main)
                       Assert.Equal(3, book.viewAddressBook.RowCount)
                       book.chkClient.Checked = True
                       Assert.Equal(1, book.viewAddressBook.RowCount)
                       Assert.Equal("Acme", book.viewAddressBook.GetRowCellValue(0, "CLNAME"))
                       book.chkCandidates.Checked = True
                       Assert.Equal(2, book.viewAddressBook.RowCount)
                       MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, lname, email, cflag) values (301, 0, 'Pat Other', 'Advisor', 'pat@mail.test', 1)")
                       book.cmdReset.PerformClick()
                       Assert.Equal(4, book.viewAddressBook.RowCount)
                       Assert.Equal("Total Contacts: 4", book.lblTotal.Text)
                   End Sub)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AddAContactThenEditItByDoubleClick()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            MyCon.ExecuteNonQuery("insert into emailsetting (email) values ('me@agency.test')")
            InMain(Sub(main)
                       Dim book As frmEmailAddressBook = OpenContacts(main)
                       hand.Answer(Of frmAddress)(Sub(a)
                                                      a.txtName.Text = "Olga Other"
                                                      a.txtJobTitle.Text = "Advisor"
                                                      a.txtDept.Text = "Legal"
                                                      a.txtEmail.Text = "olga@mail.test"
                                                      Click(a.cmdSave)
                                                  End Sub)
                       book.cmdAdd.PerformClick()
                       Assert.Equal("Olga Other", book.viewAddressBook.GetFocusedRowCellValue("FNAME"))
                       hand.Answer(Of frmAddress)(Sub(a)
                                                      Assert.Equal("Legal", a.txtDept.Text)
                                                      a.txtMobile.Text = "07700 900000"
                                                      Click(a.cmdSave)
                                                  End Sub)
                       DoubleClickRow(book.grdAddressBook, book.viewAddressBook.FocusedRowHandle)
                       Assert.Equal("07700 900000", book.viewAddressBook.GetFocusedRowCellValue("MOBILE"))
                   End Sub)
            NoMessages()
            Assert.Equal("07700 900000", MyCon.ExecuteScalar("select mobile from contactmaster where fname='Olga Other' and cflag=1 and refid=0 and email='olga@mail.test'"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAContactUnlessItBelongsToACandidateOrClientOrAnOpenVacancy()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            MyCon.ExecuteNonQuery("insert into emailsetting (email) values ('me@agency.test')")
            NewCandidate(1, "Bob", "Ray")
            NewClient(1, "Acme", "Jane Doe")
            MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, lname, email, cflag) values (300, 0, 'Olga Other', 'Advisor', 'olga@mail.test', 1)")
            MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, lname, email, cflag) values (301, 0, 'Pat Other', 'Advisor', 'pat@mail.test', 1)")
            MyCon.ExecuteNonQuery("insert into vacancy (rqpcode, clcode, rqposition, contactid, dflag) values (1, 1, 'Clerk', 301, 1)")
            InMain(Sub(main)
                       Dim book As frmEmailAddressBook = OpenContacts(main)
                       hand.MessageAnswer = DialogResult.Yes
                       For Each cid As Integer In {101, 201, 301, 300}
                           FocusRow(book.viewAddressBook, "CID", cid)
                           book.cmdDel.PerformClick()
                       Next
                       Assert.Equal(3, book.viewAddressBook.RowCount)
                   End Sub)
            Assert.Equal({Message("A165"), Message("A118"), Message("A118"), Message("A97")}, hand.Messages)
            Assert.Equal(3, MyCon.ExecuteScalar("select count(*) from contactmaster where cid in (101, 201, 301)"))
            Assert.Equal(0, MyCon.ExecuteScalar("select count(*) from contactmaster where cid=300"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub PrintTheContactList()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            MyCon.ExecuteNonQuery("insert into emailsetting (email) values ('me@agency.test')")
            NewClient(1, "Acme", "Jane Doe")
            MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, lname, email, cflag) values (300, 0, 'Olga Other', 'Advisor', 'olga@mail.test', 1)")
            InMain(Sub(main)
                       Dim book As frmEmailAddressBook = OpenContacts(main)
                       Dim pages As Integer, text As String = ""
                       Preview(Sub(n, t)
                                   pages = n
                                   text = t
                               End Sub)
                       book.cmdPrint.PerformClick()
                       Assert.Equal(1, pages)
                       Assert.Contains("Olga Other", text)
                   End Sub)
            NoMessages()
                     End Sub)
    End Sub

    ' The trial counts every row ever added, deleted ones too: at 100 candidates or 10 clients Add says so and opens nothing.
    <Fact>
    Public Sub TrialAddsStopAtTheCandidateAndClientLimits()
        UiThread.Run(Sub()
            ProgramFolder.Fresh()
            ProgramFolder.Connect()
            For i As Integer = 1 To 100
                MyCon.ExecuteNonQuery("insert into candidate (cntcode, fname, dflag) values (" & i & ", 'C" & i & "', 0)")
            Next
            For i As Integer = 1 To 10
                MyCon.ExecuteNonQuery("insert into client (clcode, clname, dflag) values (" & i & ", 'Client " & i & "', 0)")
            Next
            Dim dialogs As Integer = 0
            InMain(Sub(main)
                       hand.Answer(Of FrmDialogForm)(Sub(f)
                                                         dialogs += 1
                                                         f.Close()
                                                     End Sub)
                       main.tbcmdCandidate.PerformClick()
                       Tab(Of FrmCandidateList)(main).cmdAdd.PerformClick()
                       main.tbcmdCompany.PerformClick()
                       Tab(Of frmClientMain)(main).barAdd.PerformClick()
                   End Sub)
            Assert.Equal({Message("A161"), Message("A161")}, hand.Messages)
            Assert.Equal(0, dialogs)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheResumeAndAContractAttachmentAreHandedToTheDesktop()
        UiThread.Run(Sub()
            Dim dir As String = ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewCandidate(1, "Bob", "Ray")
            NewClient(1, "Acme", "Jane Doe")
            MyCon.ExecuteNonQuery("insert into client_contract (trnno, clcode, contrsign, contrstdt, contrendt, remark, attachnm, attachment) values (1, 1, 201, '2031-01-01', '2031-12-31', 'Framework', 'terms.txt', x'7465726D73')")
            Directory.CreateDirectory(Path.Combine(dir, "Data", "Resumes"))
            File.WriteAllText(Path.Combine(dir, "Data", "Resumes", "1.rtf"), "{\rtf1 cv\par}")
            ' An older, longer file of the same name is in the temp folder; the attachment replaces it whole.
            File.WriteAllText(Path.Combine(Path.GetTempPath, "terms.txt"), "older terms, longer than these")
            Using opener As New DesktopOpener
                InMain(Sub(main)
                           main.tbcmdCandidate.PerformClick()
                           Tab(Of FrmCandidateList)(main).cmdOpenResume.PerformClick()
                           main.tbcmdCompany.PerformClick()
                           ' In the client's Contracts grid, the user clicks the Attachment cell.
                           InDialog(Of frmClient)(Sub(c)
                                                      ShowPages(c.grdContract)
                                                      Dim dgv As DataGridView = c.grdContract.Controls.OfType(Of Control).SelectMany(Function(x) x.Controls.OfType(Of DataGridView)).First()
                                                      Dim cell As DataGridViewCell = dgv.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(x) x.OwningColumn.HeaderText = "Attachment")
                                                      dgv.CurrentCell = cell
                                                      Dim r As Rectangle = dgv.GetCellDisplayRectangle(cell.ColumnIndex, 0, False)
                                                      dgv.GetType.GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New MouseEventArgs(MouseButtons.Left, 1, r.X + 2, r.Y + 2, 0)})
                                                  End Sub)
                           DoubleClickRow(Tab(Of frmClientMain)(main).grdClient, 0)
                       End Sub)
                Assert.Equal({dir & "/Data/Resumes/1.rtf", Path.Combine(Path.GetTempPath, "terms.txt")}, opener.Opened(2))
            End Using
            NoMessages()
            Assert.Equal("terms", File.ReadAllText(Path.Combine(Path.GetTempPath, "terms.txt")))
                     End Sub)
    End Sub

    <Fact>
    Public Sub EditACandidateToAttachAResume()
        UiThread.Run(Sub()
            Dim dir As String = ProgramFolder.Fresh()
            ProgramFolder.Connect()
            NewCandidate(1, "Bob", "Ray")
            File.WriteAllText(Path.Combine(dir, "cv.doc"), "{\rtf1\ansi Senior VB developer\par}")
            InMain(Sub(main)
                       main.tbcmdCandidate.PerformClick()
                       Dim list As FrmCandidateList = Tab(Of FrmCandidateList)(main)
                       InDialog(Of frmCandidate)(Sub(c)
                                                     ' The file as Browse hands it over.
                                                     c.txtResumePath.Text = Path.Combine(dir, "cv.doc")
                                                     Click(c.cmdSave)
                                                 End Sub)
                       list.cmdEdit.PerformClick()
                       Assert.Contains("Senior VB developer", list.RTFText.Text)
                   End Sub)
            NoMessages()
            Assert.True(File.Exists(Path.Combine(dir, "Data", "Resumes", "1.rtf")))
            Assert.Equal(ApplicationPath & "\Data\Resumes\1.rtf", MyCon.ExecuteScalar("select resumepath from candidate where cntcode=1"))
            Assert.Contains("SENIOR VB DEVELOPER", CStr(MyCon.ExecuteScalar("select restext from candidate_resume where cntcode=1")))
                     End Sub)
    End Sub
End Class
