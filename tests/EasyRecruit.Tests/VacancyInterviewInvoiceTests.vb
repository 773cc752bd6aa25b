Imports System.Reflection
Imports DevExpress.XtraGrid

' Vacancies, matching, interviews and invoices, as a user works them from the Vacancies and Invoice tabs.
Public Class VacancyInterviewInvoiceTests

    ' A fresh program folder with the default masters (as the first start copies them), one client
    ' "Acme" (code 1) and its contact person "Jane Roe" (CID 1).
    Private Shared Sub Prepare()
        ProgramFolder.Fresh()
        ProgramFolder.Connect()
        MyCon.ExecuteNonQuery("INSERT INTO MISCMST (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL,skillcatid) SELECT CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL,skillcatid FROM MISCMSTDEFAULT")
        DateFormat = "dd/MM/yyyy"
        CurrencySymbol = "$"
        MyCon.ExecuteNonQuery("insert into client (clcode, clname, dflag) values (1, 'Acme', 1)")
        MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, cflag) values (1, 1, 'Jane Roe', 0)")
    End Sub

    ' Vacancy code for Acme with a qualification (Ph.D.) and a 10 % fee.
    Private Shared Sub AddVacancy(ByVal code As Integer, ByVal title As String, ByVal positions As Integer)
        MyCon.ExecuteNonQuery("insert into vacancy (rqpcode, clcode, rqposition, rqposloc, noofpos, rqlevel, posrole, paypackg, posstatus, tenttime, dflag, reqdate, requireskills, paypackunit, jobtype, contactid) values (" & code & ", 1, '" & title & "', 92, " & positions & ", 52, 'role', 50000, 'Still Vacant', current_date, 1, current_date, 'skills', 0, 'Permanent,', 1)")
        MyCon.ExecuteNonQuery("insert into vacancy_invoice (rqpcode, perflag, amount, pertype) values (" & code & ", 0, 10, 0)")
        MyCon.ExecuteNonQuery("insert into vacancy_edu (trnno, rqpcode, rqqualf) values (" & code & ", " & code & ", 10)")
    End Sub

    ' Candidate code shortlisted on vacancy rq with the given status.
    Private Shared Sub Shortlist(ByVal code As Integer, ByVal rq As Integer, ByVal status As Integer)
        MyCon.ExecuteNonQuery("insert into candidate (cntcode, prefix, fname, lname, dflag, status, ccity, cstate, expctc) values (" & code & ", 'Mr.', 'Cand', 'No" & code & "', 1, 'Available', 92, 82, 60000)")
        MyCon.ExecuteNonQuery("insert into shortlisted (trnno, clcode, rqclcode, cntcode, curstatus, sldate) values (" & code & ", 1, " & rq & ", " & code & ", " & status & ", current_date)")
    End Sub

    ' Candidate code placed on vacancy rq (selected at salary, then joined).
    Private Shared Sub Place(ByVal code As Integer, ByVal rq As Integer, ByVal salary As Integer)
        Shortlist(code, rq, 41)
        MyCon.ExecuteNonQuery("update shortlisted set joinflag=1 where cntcode=" & code)
        MyCon.ExecuteNonQuery("insert into shortlisted_details (trnno, trndate, salary, salaryunit, status, decision, activeflag) values (" & code & ", current_date, " & salary & ", 0, 4, 4, 1)")
        MyCon.ExecuteNonQuery("insert into shortlisted_details (trnno, trndate, salary, salaryunit, status, decision, activeflag) values (" & code & ", current_date, " & salary & ", 0, 4, 41, 1)")
    End Sub

    ' Invoice 1 for Acme billing candidates 1 (salary 50000) and 2 (30000) on vacancy 1 at 10 %,
    ' with 10 % VAT.
    Private Shared Sub Invoice()
        AddVacancy(1, "Tester", 2)
        Place(1, 1, 50000)
        Place(2, 1, 30000)
        MyCon.ExecuteNonQuery("insert into invoice (invoiceno, noofcandidate, totalamt, invdate, clcode, totaltaxamt, tax, taxlabel, taxper, servicetax, sertaxper, educationcess, edutaxper) values (1, 2, 8000, current_date, 1, 8800, 1, 'VAT', 10, 0, 0, 0, 0)")
        MyCon.ExecuteNonQuery("insert into invoice_detail (invcandid, invoiceno, rqpcode, cntcode) values (1, 1, 1, 1)")
        MyCon.ExecuteNonQuery("insert into invoice_detail (invcandid, invoiceno, rqpcode, cntcode) values (2, 1, 1, 2)")
    End Sub

    ' Hosts a tab's control in a window, as ERMain.ShowControl puts it on a tab page.
    Private Shared Function Host(ByVal ctl As Control) As Form
        Dim f As New Form With {.Width = 1000, .Height = 700}
        ctl.Dock = DockStyle.Fill
        f.Controls.Add(ctl)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' The user types one key into an editor; the key as the editor took it (Handled: refused).
    Private Shared Function Press(ByVal edit As Control, ByVal key As Char) As KeyPressEventArgs
        Dim box As Control = edit.Controls(0)
        Dim e As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
        Return e
    End Function

    ' The user clicks (or double-clicks) the cell of a grid row in the given column.
    Friend Shared Sub ClickCell(ByVal grid As GridControl, ByVal row As Integer, ByVal field As String, Optional ByVal twice As Boolean = False, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dim view = CType(grid.MainView, Views.Grid.GridView)
        Dim dgv As DataGridView = FindGrid(grid)
        Dim r = dgv.GetCellDisplayRectangle(view.Columns.IndexOf(view.Columns(field)), row, False)
        Dim e As New MouseEventArgs(button, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        For i As Integer = 1 To If(twice, 2, 1)
            GetType(DataGridView).GetMethod("OnMouseDown", flags).Invoke(dgv, {e})
            GetType(DataGridView).GetMethod("OnMouseUp", flags).Invoke(dgv, {e})
        Next
        If twice Then GetType(Control).GetMethod("OnDoubleClick", flags).Invoke(dgv, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ' Text of the report preview that opens while act runs (its lines' texts, in page order); the
    ' preview is then closed.
    Private Shared Function PreviewText(ByVal act As Action) As String
        Dim text As String = Nothing
        Using t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not f.Visible OrElse f.GetType.Name <> "PreviewForm" Then Continue For
                    Dim pc = f.Controls.OfType(Of DevExpress.XtraPrinting.Control.PrintControl).First()
                    text = String.Join(" ", pc.PrintingSystem.Pages.SelectMany(Function(p) p.Bricks.OrderBy(Function(b) b.Rect.Top).ThenBy(Function(b) b.Rect.Left).Select(Function(b) b.Text)))
                    f.Close()
                Next
            End Sub
            t.Start()
            act()
        End Using
        Return text
    End Function

    Friend Shared Function FindGrid(ByVal c As Control) As DataGridView
        For Each child As Control In c.Controls
            If TypeOf child Is DataGridView Then Return CType(child, DataGridView)
            Dim found = FindGrid(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Sub NoMessages(ByVal hand As UserHand)
        Assert.True(hand.Messages.Count = 0, String.Join(" | ", hand.Messages))
    End Sub

    ' Answers the next pick list by choosing the row with this name.
    Private Shared Sub Pick(ByVal hand As UserHand, ByVal name As String)
        hand.Answer(Of frmPopUp)(Sub(p)
                                     For i As Integer = 0 To p.viewPopup.RowCount - 1
                                         If CStr(p.viewPopup.GetRowCellValue(i, p.viewPopup.Columns(1))) = name Then p.viewPopup.FocusedRowHandle = i
                                     Next
                                     p.cmdOK.PerformClick()
                                 End Sub)
    End Sub

    ' Vacancy 1 (Tester, at position level 52) and the available candidates 1 and 2, at level 52
    ' as given; none is shortlisted.
    Private Shared Sub PrepareMatch(ByVal levels As String)
        Prepare()
        AddVacancy(1, "Tester", 1)
        Shortlist(1, 1, 1)
        Shortlist(2, 1, 1)
        MyCon.ExecuteNonQuery("delete from shortlisted")
        MyCon.ExecuteNonQuery("update candidate set cposlvl=52 where cntcode in (" & levels & ")")
    End Sub

    ' Opens Match Candidates on the vacancy from the vacancy list; work acts in it, then it is
    ' closed. A failure inside work fails here.
    Private Shared Sub InMatchCandidates(ByVal hand As UserHand, ByVal work As Action(Of frmMatchCand))
        Dim list As New FrmPositionList
        Dim win As Form = Host(list)
        Dim failure As Exception = Nothing
        hand.Answer(Of frmMatchCand)(Sub(f)
                                         Try
                                             work(f)
                                         Catch ex As Exception
                                             failure = ex
                                         Finally
                                             f.Close()
                                         End Try
                                     End Sub)
        list.barMatchCand.PerformClick()
        win.Close()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    <Fact>
    Public Sub AddVacancySavesItsCriteriaAndFeeTerms()
        UiThread.Run(Sub()
            Prepare()
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                hand.Answer(Of FrmERPositonEntry)(Sub(f)
                    Pick(hand, "Acme") : Press(f.txtClName, "A"c)
                    Pick(hand, "Jane Roe") : Press(f.txtContactPer, "J"c)
                    f.txtJobTitle.Text = "Tester"
                    Pick(hand, "Senior Management") : Press(f.txtPositionLevel, "S"c)
                    Pick(hand, "London") : Press(f.txtLocation, "L"c)
                    f.txtSalary.Text = "50000"
                    ' Only the maximum experience is given.
                    f.txtMaxExp.Text = "5"
                    f.lstWorkType.SetItemChecked(2, True)
                    f.tbRequirement.SelectedTabPageIndex = 1
                    Application.DoEvents()
                    ClickCell(f.grdQual, 0, "STATUS")
                    f.txtPerAmount.Text = "10"
                    f.cmbPertype.SelectedIndex = 0
                    f.cmdSave.PerformClick()
                End Sub)
                list.barAdd.PerformClick()
                win.Close()
                NoMessages(hand)
            End Using
            Assert.Equal("Tester", MyCon.ExecuteScalar("select rqposition from vacancy where clcode=1 and contactid=1 and dflag=1 and jobtype='Permanent,' and maxexpyr=5"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from vacancy_edu"))
            Assert.Equal(10.0, MyCon.ExecuteScalar("select amount from vacancy_invoice where perflag=0 and pertype=0"))
                     End Sub)
    End Sub

    ' Double-click a vacancy, rename it and cut its positions to the one already placed: it is saved
    ' with its criteria and fee kept, and closes itself.
    <Fact>
    Public Sub EditVacancyByDoubleClickClosesItWhenAllPositionsArePlaced()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 2)
            Shortlist(1, 1, 41)
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                Dim shown As String = Nothing
                hand.Answer(Of FrmERPositonEntry)(Sub(f)
                    shown = f.txtClName.Text & "/" & f.txtContactPer.Text & "/" & f.txtPositionLevel.Text & "/" & f.txtLocation.Text & "/" & f.txtPerAmount.Text
                    f.txtJobTitle.Text = "Lead Tester"
                    f.spNoPos.Value = 1
                    f.cmdSave.PerformClick()
                End Sub)
                ClickCell(list.grdPosition, 0, "RQPOSITION", twice:=True)
                Assert.Equal("Lead Tester", list.viewPosition.GetRowCellValue(0, "RQPOSITION"))
                win.Close()
                NoMessages(hand)
                Assert.Equal("Acme/Jane Roe/Senior Management/London/10", shown)
            End Using
            Assert.Equal("Closed", MyCon.ExecuteScalar("select posstatus from vacancy where rqpcode=1 and noofpos=1 and rqposition='Lead Tester'"))
            Assert.Equal(10, MyCon.ExecuteScalar("select rqqualf from vacancy_edu where rqpcode=1"))
            Assert.Equal(10.0, MyCon.ExecuteScalar("select amount from vacancy_invoice where rqpcode=1"))
                     End Sub)
    End Sub

    ' Delete: refused while someone is shortlisted on the vacancy, else hidden from the list.
    <Fact>
    Public Sub DeleteVacancyIsRefusedWhileCandidatesAreShortlisted()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 1)
            AddVacancy(2, "Analyst", 1)
            Shortlist(1, 1, 1)
            Using hand As New UserHand With {.MessageAnswer = DialogResult.Yes}
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                ' Newest first: Analyst, then Tester.
                ClickCell(list.grdPosition, 1, "RQPOSITION")
                list.barDelete.PerformClick()
                Assert.Equal({Message("A120")}, hand.Messages)
                ClickCell(list.grdPosition, 0, "RQPOSITION")
                list.barDelete.PerformClick()
                Assert.Equal({Message("A120"), Message("A97")}, hand.Messages)
                Assert.Equal(1, list.viewPosition.RowCount)
                win.Close()
            End Using
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from vacancy where dflag=1 and rqpcode=1"))
            Assert.Equal(0, MyCon.ExecuteScalar("select dflag from vacancy where rqpcode=2"))
                     End Sub)
    End Sub

    ' Print: the shortlisted candidates of the focused vacancy, only those of the chosen status, with
    ' their contact details or without them.
    <Fact>
    Public Sub PrintShortlistOfAVacancyByStatus()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 2)
            Shortlist(1, 1, 1)
            Shortlist(2, 1, 4)
            MyCon.ExecuteNonQuery("update candidate set cadd1='1 Main St', mobile1='555-0100' where cntcode=2")
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                list.barPrint.PerformClick()
                list.cmbIntStatus.SelectedIndex = list.cmbIntStatus.Properties.Items.IndexOf("Selected")
                list.Chkcontactdetail.Checked = True
                Dim withContacts As String = PreviewText(Sub() list.cmdPreview.PerformClick())
                list.cmbIntStatus.SelectedIndex = 0
                list.Chkcontactdetail.Checked = False
                Dim all As String = PreviewText(Sub() list.cmdPreview.PerformClick())
                list.cmdCancelPreview.PerformClick()
                win.Close()
                NoMessages(hand)
                Assert.Contains("Acme", withContacts)
                Assert.Contains("Mr. Cand No2", withContacts)
                Assert.Contains("1 Main St, London, Greater London", withContacts)
                Assert.Contains("Mob: 555-0100", withContacts)
                Assert.DoesNotContain("No1", withContacts)
                Assert.Contains("Mr. Cand No1", all)
                Assert.Contains("Mr. Cand No2", all)
                Assert.Contains("60000", all)
            End Using
                     End Sub)
    End Sub

    ' Right-click a shortlisted candidate, Remove: only one not yet in the interviews leaves the list.
    <Fact>
    Public Sub RemoveFromShortlistOnlyBeforeTheInterviews()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 2)
            Shortlist(1, 1, 1)
            Shortlist(2, 1, 11)
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                Assert.Equal("First Interview Shortlisted", CStr(list.viewShortlisted.GetRowCellValue(0, "STATUS")).Trim)
                Assert.Equal("First Interview Pending", CStr(list.viewShortlisted.GetRowCellValue(1, "STATUS")).Trim)
                For Each row As Integer In {1, 0}
                    ClickCell(list.grdShortlisted, row, "CNAME", button:=MouseButtons.Right)
                    Dim menu = list.PopupMenu1.GetMenu()
                    Assert.True(menu.Visible)
                    menu.Items.Cast(Of ToolStripItem).First(Function(i) i.Text.Contains("Remove")).PerformClick()
                    Application.DoEvents()
                Next
                Assert.Equal({"This candidate is under interview process"}, hand.Messages)
                Assert.Equal(1, list.viewShortlisted.RowCount)
                win.Close()
            End Using
            Assert.Equal(2, MyCon.ExecuteScalar("select cntcode from shortlisted"))
                     End Sub)
    End Sub

    ' Invoice: Add for the focused client, tick its vacancy and placed candidate; the fee (10 % of
    ' the salary) and the sales tax of the invoice settings are billed.
    <Fact>
    Public Sub CreateInvoiceForAPlacedCandidate()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 2)
            Place(1, 1, 50000)
            Place(2, 1, 30000)
            MyCon.ExecuteNonQuery("insert into invoicesettings (issalestax, salestaxvalue, salestaxlabel) values (1, 10, 'VAT')")
            Using hand As New UserHand
                Dim list As New FrmInvoiceList
                Dim win As Form = Host(list)
                Dim total As String = Nothing
                hand.Answer(Of frmERInvoice)(Sub(f)
                    ClickCell(f.grdPosition, 0, "SEL")
                    ' Both candidates ticked, which ticks Select All, then the second unticked.
                    ClickCell(f.grdCandidate, 0, "SEL")
                    ClickCell(f.grdCandidate, 1, "SEL")
                    ClickCell(f.grdCandidate, 1, "SEL")
                    total = f.txtTotal.Text
                    f.cmdSave.PerformClick()
                    If f.Visible Then f.Close()
                End Sub)
                list.cmdAdd.PerformClick()
                NoMessages(hand)
                Assert.Equal("5000", total)
                Assert.Equal(1, list.viewInvoice.RowCount)
                ClickCell(list.grdInvoice, 0, "INVOICENO")
                Assert.Equal("Mr. Cand No1", list.viewCandidate.GetRowCellValue(0, "NAME11"))
                win.Close()
            End Using
            Assert.Equal(5500.0, MyCon.ExecuteScalar("select totaltaxamt from invoice where clcode=1 and totalamt=5000 and noofcandidate=1 and taxlabel='VAT'"))
            Assert.Equal(1, MyCon.ExecuteScalar("select cntcode from invoice_detail where rqpcode=1"))
                     End Sub)
    End Sub

    ' Double-click an invoice of two candidates, untick one: the invoice keeps the other and its
    ' totals, tax included, follow.
    <Fact>
    Public Sub EditInvoiceByDoubleClickRebillsTheTickedCandidates()
        UiThread.Run(Sub()
            Prepare()
            Invoice()
            Using hand As New UserHand
                Dim list As New FrmInvoiceList
                Dim win As Form = Host(list)
                Dim before As String = Nothing
                hand.Answer(Of frmERInvoice)(Sub(f)
                    before = f.txtTotal.Text
                    ClickCell(f.grdCandidate, 0, "SEL")
                    f.cmdSave.PerformClick()
                End Sub)
                ClickCell(list.grdInvoice, 0, "INVOICENO", twice:=True)
                NoMessages(hand)
                Assert.Equal("8000", before)
                Assert.Equal(1, list.viewCandidate.RowCount)
                win.Close()
            End Using
            Assert.Equal(3300.0, MyCon.ExecuteScalar("select totaltaxamt from invoice where invoiceno=1 and totalamt=3000 and noofcandidate=1"))
            Assert.Equal(2, MyCon.ExecuteScalar("select cntcode from invoice_detail where invoiceno=1"))
                     End Sub)
    End Sub

    ' Print: the invoice's client, candidate lines with salary, rate and fee, the VAT line and the total.
    <Fact>
    Public Sub PrintInvoice()
        UiThread.Run(Sub()
            Prepare()
            Invoice()
            MyCon.ExecuteNonQuery("update client set add1='2 High St', add2='Soho', add3='' where clcode=1")
            Using hand As New UserHand
                Dim list As New FrmInvoiceList
                Dim win As Form = Host(list)
                Dim text As String = PreviewText(Sub() list.cmdPrint.PerformClick())
                win.Close()
                NoMessages(hand)
                Assert.Contains("Acme", text)
                Assert.Contains("2 High St Soho", text)
                Assert.Contains("1 Mr. Cand No1 50000.00 10.00  % 5000.00", text)
                Assert.Contains("2 Mr. Cand No2 30000.00 10.00  % 3000.00", text)
                Assert.Contains("Sub Total 8000.00 VAT (10 %) 800.00 Total Amount 8800.00", text)
                ' A flat fee has no "  %" to keep apart from its amount.
                MyCon.ExecuteNonQuery("update vacancy_invoice set perflag=1, amount=4000")
                list = New FrmInvoiceList
                win = Host(list)
                Assert.Contains("1 Mr. Cand No1 50000.00 4000.00 4000.00", PreviewText(Sub() list.cmdPrint.PerformClick()))
                win.Close()
                MyCon.ExecuteNonQuery("update vacancy_invoice set perflag=0, amount=10")
                ' The fixed and the custom letterhead print with the pictures the database came with.
                For Each flag As Integer In {1, 2}
                    MyCon.ExecuteNonQuery("update reportheader set flag=" & flag)
                    list = New FrmInvoiceList
                    win = Host(list)
                    Assert.Contains("8800.00", PreviewText(Sub() list.cmdPrint.PerformClick()))
                    win.Close()
                    NoMessages(hand)
                Next
            End Using
                     End Sub)
    End Sub

    ' Delete: after Yes the invoice and its lines are gone.
    <Fact>
    Public Sub DeleteInvoice()
        UiThread.Run(Sub()
            Prepare()
            Invoice()
            Using hand As New UserHand With {.MessageAnswer = DialogResult.Yes}
                Dim list As New FrmInvoiceList
                Dim win As Form = Host(list)
                ClickCell(list.grdInvoice, 0, "INVOICENO")
                list.cmdDelete.PerformClick()
                Assert.Equal({Message("A97")}, hand.Messages)
                Assert.Equal(0, list.viewInvoice.RowCount)
                win.Close()
            End Using
            Assert.Equal(0, MyCon.ExecuteScalar("select count(*) from invoice"))
            Assert.Equal(0, MyCon.ExecuteScalar("select count(*) from invoice_detail"))
                     End Sub)
    End Sub

    ' Interview Schedule: tick a shortlisted candidate, Make Schedule, Save: the first interview is
    ' booked for that candidate only, with its calendar appointment.
    <Fact>
    Public Sub ScheduleFirstInterviewForTickedCandidate()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 2)
            Shortlist(1, 1, 1)
            Shortlist(2, 1, 1)
            Shortlist(3, 1, 11)
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                Dim listed As Integer
                hand.Answer(Of frmIntSchld)(Sub(f)
                    listed = f.gvCandidate.RowCount
                    ClickCell(f.grdCandidate, 0, "STATUS")
                    hand.Answer(Of frmIntSchldEntry)(Sub(d)
                        d.memRemark.Text = "Room 4"
                        d.cmdSave.PerformClick()
                    End Sub)
                    f.cmdAdd.PerformClick()
                    f.cmdCancel.PerformClick()
                End Sub)
                Assert.True(list.barInter.Enabled)
                list.barInter.PerformClick()
                win.Close()
                NoMessages(hand)
                Assert.Equal(2, listed)
            End Using
            Assert.Equal(11, MyCon.ExecuteScalar("select curstatus from shortlisted where cntcode=1"))
            Assert.Equal(1, MyCon.ExecuteScalar("select curstatus from shortlisted where cntcode=2"))
            Assert.Equal(1, MyCon.ExecuteScalar("select d.cntcode from intschduledet d join intschdulemaster m on m.schid=d.schid where m.curstatus=1 and m.remark='Room 4' and m.rqpclcode=1"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from appointments where subject='Interview : First Interview' and flowstatus=1"))
                     End Sub)
    End Sub

    ' Interview Decision: a candidate whose first interview is pending is ticked and Selected at an
    ' offered salary; the salary unit comes from the vacancy's fee terms.
    <Fact>
    Public Sub DecisionSelectsTheTickedCandidate()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 2)
            Shortlist(1, 1, 11)
            Shortlist(2, 1, 11)
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                hand.Answer(Of frmIntSchld)(Sub(f)
                    ClickCell(f.grdCandidate, 1, "STATUS")
                    hand.Answer(Of frmIntDecision)(Sub(d)
                        d.rgStatus.SelectedIndex = 0
                        d.txtSalary.Text = "45000"
                        d.memSelRemark.Text = "Good"
                        d.cmdSave.PerformClick()
                    End Sub)
                    f.cmdAdd.PerformClick()
                    f.cmdCancel.PerformClick()
                End Sub)
                Assert.True(list.bardecision1.Enabled)
                list.bardecision1.PerformClick()
                win.Close()
                NoMessages(hand)
            End Using
            Assert.Equal(4, MyCon.ExecuteScalar("select curstatus from shortlisted where cntcode=2"))
            Assert.Equal(11, MyCon.ExecuteScalar("select curstatus from shortlisted where cntcode=1"))
            Assert.Equal(45000.0, MyCon.ExecuteScalar("select salary from shortlisted_details where trnno=2 and status=11 and decision=4 and activeflag=1 and salaryunit=0 and remark='Good'"))
                     End Sub)
    End Sub

    ' Interview Decision, Selected candidates: confirming that the selected candidate joined places
    ' them and closes the vacancy whose positions are now all filled.
    <Fact>
    Public Sub PlacementClosesTheFilledVacancy()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 1)
            Shortlist(1, 1, 4)
            MyCon.ExecuteNonQuery("insert into shortlisted_details (trnno, trndate, joiningdate, salary, salaryunit, remark, status, decision, activeflag) values (1, current_date, current_date, 45000, 0, 'Good', 11, 4, 1)")
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                Dim salary As String = Nothing
                hand.Answer(Of frmIntSchld)(Sub(f)
                    f.PDecRG1.SelectedIndex = 1
                    ClickCell(f.grdCandidate, 0, "STATUS")
                    hand.Answer(Of frmIntDecision)(Sub(d)
                        salary = d.txtSalary.Text
                        d.chkJoined.Checked = True
                        d.cmdSave.PerformClick()
                    End Sub)
                    f.cmdAdd.PerformClick()
                    f.cmdCancel.PerformClick()
                End Sub)
                list.bardecision1.PerformClick()
                Assert.Equal("Closed", list.viewPosition.GetRowCellValue(0, "POSSTATUS"))
                win.Close()
                NoMessages(hand)
                Assert.Equal("45000", salary)
            End Using
            Assert.Equal(41, MyCon.ExecuteScalar("select curstatus from shortlisted where cntcode=1 and joinflag=1"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from shortlisted_details where trnno=1 and decision=41"))
            Assert.Equal("Placed", MyCon.ExecuteScalar("select status from candidate where cntcode=1"))
            Assert.Equal("Closed", MyCon.ExecuteScalar("select posstatus from vacancy where rqpcode=1"))
                     End Sub)
    End Sub

    ' Match Candidates: the vacancy's criteria come pre-ticked; Search lists the available candidates
    ' who meet them, leaving out those already selected by this client; Shortlist moves the focused
    ' result to the shortlist pane.
    <Fact>
    Public Sub MatchCandidatesToAVacancyAndShortlistOne()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 1)
            Shortlist(1, 2, 1)
            Shortlist(2, 2, 1)
            Shortlist(3, 2, 4)
            Shortlist(4, 2, 1)
            MyCon.ExecuteNonQuery("delete from shortlisted where cntcode in (1, 2, 4)")
            MyCon.ExecuteNonQuery("update candidate set cposlvl=52 where cntcode in (1, 3, 4)")
            MyCon.ExecuteNonQuery("update candidate set status='Unavailable' where cntcode=4")
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                Dim found As New List(Of String)
                Dim picked As Object = Nothing
                Dim left As Integer = -1
                hand.Answer(Of frmMatchCand)(Sub(f)
                    f.cmdSearch.PerformClick()
                    Application.DoEvents()
                    For i As Integer = 0 To f.viewSearchCandidate.RowCount - 1
                        found.Add(CStr(f.viewSearchCandidate.GetRowCellValue(i, "NAME")))
                    Next
                    ClickCell(f.grdSearchCandidate, 0, "NAME")
                    f.cmdShortlist.PerformClick()
                    picked = f.viewShortlisted.GetRowCellValue(0, "CODE")
                    left = f.viewSearchCandidate.RowCount
                    f.cmdCancel.PerformClick()
                End Sub)
                Assert.True(list.barMatchCand.Enabled)
                list.barMatchCand.PerformClick()
                win.Close()
                NoMessages(hand)
                Assert.Equal({"Mr. Cand No1"}, found)
                Assert.Equal(1, picked)
                Assert.Equal(0, left)
            End Using
            Assert.Equal(0, MyCon.ExecuteScalar("select count(*) from shortlisted where rqclcode=1"))
                     End Sub)
    End Sub

    ' Match Candidates, Search, Shortlist both results, Save: the new candidate is shortlisted for
    ' the vacancy (status 1, today) and shows in its shortlist grid; the one already shortlisted
    ' keeps its row and interview status.
    <Fact>
    Public Sub SaveShortlistAddsTheNewCandidatesToTheVacancy()
        UiThread.Run(Sub()
            Prepare()
            MyCon.ExecuteNonQuery("insert into vacancy (rqpcode, clcode, rqposition, rqposloc, noofpos, rqlevel, posrole, paypackg, posstatus, tenttime, dflag, reqdate, requireskills, paypackunit, jobtype, contactid) values (1, 1, 'Tester', 92, 1, 52, 'role', 50000, 'Still Vacant', current_date, 1, current_date, 'skills', 0, 'Permanent,', 1)")
            MyCon.ExecuteNonQuery("insert into vacancy_invoice (rqpcode, perflag, amount, pertype) values (1, 0, 10, 0)")
            MyCon.ExecuteNonQuery("insert into vacancy_edu (trnno, rqpcode, rqqualf) values (1, 1, 10)")
            For Each code As Integer In {1, 2}
                MyCon.ExecuteNonQuery("insert into candidate (cntcode, prefix, fname, lname, dflag, status, ccity, cstate, expctc, cposlvl) values (" & code & ", 'Mr.', 'Cand', 'No" & code & "', 1, 'Available', 92, 82, 60000, 52)")
            Next
            MyCon.ExecuteNonQuery("insert into shortlisted (trnno, clcode, rqclcode, cntcode, curstatus, sldate) values (7, 1, 1, 2, 11, current_date)")
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                Dim found As Integer
                hand.Answer(Of frmMatchCand)(Sub(f)
                    f.cmdSearch.PerformClick()
                    Application.DoEvents()
                    found = f.viewSearchCandidate.RowCount
                    ClickCell(f.grdSearchCandidate, 0, "NAME")
                    f.cmdShortlist.PerformClick()
                    f.cmdShortlist.PerformClick()
                    f.cmdSave.PerformClick()
                    If f.DialogResult <> DialogResult.OK Then f.Close()
                End Sub)
                list.barMatchCand.PerformClick()
                Dim shown As New List(Of String)
                For i As Integer = 0 To list.viewShortlisted.RowCount - 1
                    shown.Add(CStr(list.viewShortlisted.GetRowCellValue(i, "CNAME")).Trim)
                Next
                win.Close()
                Assert.True(hand.Messages.Count = 0, String.Join(" | ", hand.Messages))
                Assert.Equal(2, found)
                Assert.Contains("Mr. Cand No1", shown)
                Assert.Equal(2, shown.Count)
            End Using
            Assert.Equal(8, MyCon.ExecuteScalar("select trnno from shortlisted where cntcode=1 and rqclcode=1 and clcode=1 and curstatus=1 and joinflag=0 and sldate=current_date"))
            Assert.Equal(11, MyCon.ExecuteScalar("select curstatus from shortlisted where cntcode=2 and trnno=7"))
            Assert.Equal(2, MyCon.ExecuteScalar("select count(*) from shortlisted"))
                     End Sub)
    End Sub

    ' "All": a candidate must meet every criterion of the vacancy; "Any": one is enough.
    <Fact>
    Public Sub MatchAllOrAnyCriteria()
        UiThread.Run(Sub()
            PrepareMatch("1")
            Using hand As New UserHand
                Dim all, any As Integer
                InMatchCandidates(hand, Sub(f)
                    f.RadioGroup1.SelectedIndex = 0
                    f.cmdSearch.PerformClick()
                    all = f.viewSearchCandidate.RowCount
                    f.xtratabSearchCriteria.SelectedTabPageIndex = 0
                    f.RadioGroup1.SelectedIndex = 1
                    f.cmdSearch.PerformClick()
                    any = f.viewSearchCandidate.RowCount
                End Sub)
                NoMessages(hand)
                Assert.Equal(0, all)
                Assert.Equal(1, any)
            End Using
                     End Sub)
    End Sub

    ' View Resume: the focused result's resume shows with the keywords in red; a candidate without
    ' one says so; unticked, the pane is empty.
    <Fact>
    Public Sub ViewResumeOfTheFocusedResultHighlightsTheKeywords()
        UiThread.Run(Sub()
            PrepareMatch("1, 2")
            ResumePath = ApplicationPath & "\Data\Resumes\"
            Directory.CreateDirectory(Path.Combine(ApplicationPath, "Data", "Resumes"))
            Using box As New RichTextBox With {.Text = "A tester in a lead role."}
                box.SaveFile(Path.Combine(ApplicationPath, "Data", "Resumes", "1.rtf"))
            End Using
            Using hand As New UserHand
                Dim shown, none, cleared As String
                Dim red As System.Drawing.Color
                InMatchCandidates(hand, Sub(f)
                    f.cmdSearch.PerformClick()
                    f.chkPreviewCV.Checked = True
                    shown = f.rtfResumeShow.Text
                    f.rtfResumeShow.Select(shown.IndexOf("role"), 4)
                    red = f.rtfResumeShow.SelectionColor
                    f.viewSearchCandidate.FocusedRowHandle = 1
                    none = f.lblResumeNot.Visible & f.rtfResumeShow.Text
                    f.chkPreviewCV.Checked = False
                    cleared = f.lblResumeNot.Visible & f.rtfResumeShow.Text
                End Sub)
                NoMessages(hand)
                Assert.StartsWith("A tester in a lead role.", shown)
                Assert.Equal(System.Drawing.Color.Red.ToArgb, red.ToArgb)
                Assert.Equal("True", none)
                Assert.Equal("False", cleared)
            End Using
                     End Sub)
    End Sub

    ' "<": the selected shortlisted candidate goes back to the search results.
    <Fact>
    Public Sub RemoveFromTheShortlistPaneReturnsTheCandidateToTheResults()
        UiThread.Run(Sub()
            PrepareMatch("1, 2")
            Using hand As New UserHand
                Dim back As New List(Of String)
                Dim left As Integer = -1
                InMatchCandidates(hand, Sub(f)
                    f.cmdSearch.PerformClick()
                    ClickCell(f.grdSearchCandidate, 0, "NAME")
                    f.cmdShortlist.PerformClick()
                    ClickCell(f.grdShortlisted, 0, "NAME")
                    f.cmdShortlistRemove.PerformClick()
                    left = f.viewShortlisted.RowCount
                    For i As Integer = 0 To f.viewSearchCandidate.RowCount - 1
                        back.Add(CStr(f.viewSearchCandidate.GetRowCellValue(i, "CODE")))
                    Next
                End Sub)
                NoMessages(hand)
                Assert.Equal(0, left)
                Assert.Equal({"1", "2"}, back.OrderBy(Function(c) c))
            End Using
                     End Sub)
    End Sub

    ' Reset: the keywords and the ticks go back to the vacancy's.
    <Fact>
    Public Sub ResetPutsBackTheVacancysCriteria()
        UiThread.Run(Sub()
            PrepareMatch("1")
            Using hand As New UserHand
                Dim keyword As String = Nothing
                Dim found As Integer
                InMatchCandidates(hand, Sub(f)
                    f.txtKeyword.Text = "other"
                    For i As Integer = 0 To f.gvPosLvl.RowCount - 1
                        If f.gvPosLvl.GetRowCellValue(i, "CODE") = 52 Then f.gvPosLvl.SetRowCellValue(i, "ESSENTIAL", 0)
                    Next
                    f.cmdReset.PerformClick()
                    keyword = f.txtKeyword.Text
                    f.cmdSearch.PerformClick()
                    found = f.viewSearchCandidate.RowCount
                End Sub)
                NoMessages(hand)
                Assert.Equal("role", keyword)
                Assert.Equal(1, found)
            End Using
                     End Sub)
    End Sub

    ' Position Levels: the vacancy's level shows ticked; unticked, it no longer finds the candidate
    ' of that level.
    <Fact>
    Public Sub TheVacancysPositionLevelShowsTickedAndCanBeUnticked()
        UiThread.Run(Sub()
            PrepareMatch("1")
            Using hand As New UserHand
                Dim shown As String = Nothing
                Dim found As Integer = -1
                InMatchCandidates(hand, Sub(f)
                    f.xtratabCriteria.SelectedTabPage = f.XtraTabPage7
                    Application.DoEvents()
                    Dim row As Integer
                    For i As Integer = 0 To f.gvPosLvl.RowCount - 1
                        If f.gvPosLvl.GetRowCellValue(i, "CODE") = 52 Then row = i
                    Next
                    shown = f.gvPosLvl.GetRowCellDisplayText(row, "ESSENTIAL")
                    ClickCell(f.grdPosLvl, row, "ESSENTIAL")
                    f.cmdSearch.PerformClick()
                    found = f.viewSearchCandidate.RowCount
                End Sub)
                NoMessages(hand)
                Assert.Equal("Checked", shown)
                Assert.Equal(0, found)
            End Using
                     End Sub)
    End Sub

    ' Salary and experience boxes take digits, one point and Backspace only.
    <Fact>
    Public Sub SalaryAndExperienceBoxesTakeNumbersOnly()
        UiThread.Run(Sub()
            PrepareMatch("1")
            Using hand As New UserHand
                Dim refused As New List(Of Boolean)
                InMatchCandidates(hand, Sub(f)
                    f.txtExpectedSalaryMin.Text = "1.5"
                    For Each key As Char In {"7"c, ChrW(8), "x"c, "."c}
                        refused.Add(Press(f.txtExpectedSalaryMin, key).Handled)
                    Next
                End Sub)
                Assert.Equal({False, False, True, True}, refused)
            End Using
                     End Sub)
    End Sub

    ' Leaving an experience box: years.months with one month digit, 2.5, becomes 2.05.
    <Fact>
    Public Sub ExperienceOfOneMonthDigitGetsItsLeadingZero()
        UiThread.Run(Sub()
            PrepareMatch("1")
            Using hand As New UserHand
                Dim shown As String = Nothing
                InMatchCandidates(hand, Sub(f)
                    f.txtExpMin.Text = "2.5"
                    GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtExpMin, {EventArgs.Empty})
                    shown = f.txtExpMin.Text
                End Sub)
                Assert.Equal("2.05", shown)
            End Using
                     End Sub)
    End Sub

    ' Enter in the keyword and skill lists separates the words with a comma.
    <Fact>
    Public Sub EnterSeparatesKeywordsWithAComma()
        UiThread.Run(Sub()
            PrepareMatch("1")
            Using hand As New UserHand
                Dim typed As String = Nothing
                InMatchCandidates(hand, Sub(f)
                    typed = Press(f.txtKeyword, ChrW(13)).KeyChar & Press(f.txtSkill, ChrW(13)).KeyChar
                End Sub)
                Assert.Equal(",,", typed)
            End Using
                     End Sub)
    End Sub

    ' Each pane counts its candidates; ">" and "<" are on while their pane has any.
    <Fact>
    Public Sub PanesCountTheirCandidates()
        UiThread.Run(Sub()
            PrepareMatch("1, 2")
            Using hand As New UserHand
                Dim shown As String = Nothing
                InMatchCandidates(hand, Sub(f)
                    f.cmdSearch.PerformClick()
                    ClickCell(f.grdSearchCandidate, 0, "NAME")
                    f.cmdShortlist.PerformClick()
                    f.cmdShortlist.PerformClick()
                    Application.DoEvents()
                    shown = f.GroupControl3.Text & "/" & f.GroupControl4.Text & "/" & f.cmdShortlist.Enabled & "/" & f.cmdShortlistRemove.Enabled
                End Sub)
                NoMessages(hand)
                Assert.Equal("Searched Candidates: 0/Short Listed Candidates: 2/False/True", shown)
            End Using
                     End Sub)
    End Sub

    ' A new tab page puts the focus on its first control.
    <Fact>
    Public Sub TabPagesFocusTheirFirstControl()
        UiThread.Run(Sub()
            PrepareMatch("1")
            Using hand As New UserHand
                Dim focused As New List(Of Boolean)
                InMatchCandidates(hand, Sub(f)
                    f.cmdSearch.PerformClick()
                    focused.Add(f.grdSearchCandidate.ContainsFocus)
                    f.xtratabSearchCriteria.SelectedTabPageIndex = 0
                    focused.Add(f.txtKeyword.ContainsFocus)
                    f.xtratabCriteria.SelectedTabPage = f.XtraTabPage3
                    focused.Add(f.grdIndustryType.ContainsFocus)
                End Sub)
                Assert.Equal({True, True, True}, focused)
            End Using
                     End Sub)
    End Sub

    ' A shortlist saved by Match Candidates (all at status 1) can go on to its first interview.
    <Fact>
    Public Sub InterviewScheduleFollowsASavedShortlist()
        UiThread.Run(Sub()
            PrepareMatch("1")
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                hand.Answer(Of frmMatchCand)(Sub(f)
                    f.cmdSearch.PerformClick()
                    ClickCell(f.grdSearchCandidate, 0, "NAME")
                    f.cmdShortlist.PerformClick()
                    f.cmdSave.PerformClick()
                End Sub)
                list.barMatchCand.PerformClick()
                Dim enabled As Boolean = list.barInter.Enabled
                hand.Answer(Of frmIntSchld)(Sub(f)
                    ClickCell(f.grdCandidate, 0, "STATUS")
                    hand.Answer(Of frmIntSchldEntry)(Sub(d) d.cmdSave.PerformClick())
                    f.cmdAdd.PerformClick()
                    f.cmdCancel.PerformClick()
                End Sub)
                list.barInter.PerformClick()
                win.Close()
                NoMessages(hand)
                Assert.True(enabled)
            End Using
            Assert.Equal(11, MyCon.ExecuteScalar("select curstatus from shortlisted where cntcode=1 and rqclcode=1"))
                     End Sub)
    End Sub

    ' Second interview: saved with the default times (the reminder at the interview time).
    <Fact>
    Public Sub SecondInterviewIsScheduledAtTheDefaultTimes()
        UiThread.Run(Sub()
            Prepare()
            AddVacancy(1, "Tester", 1)
            Shortlist(1, 1, 2)
            MyCon.ExecuteNonQuery("insert into intschdulemaster (schid, intdate, curstatus, rqpclcode) values (1, current_date, 1, 1)")
            MyCon.ExecuteNonQuery("insert into intschduledet (id, schid, rqpclcode, clcode, cntcode) values (1, 1, 1, 1, 1)")
            Using hand As New UserHand
                Dim list As New FrmPositionList
                Dim win As Form = Host(list)
                hand.Answer(Of frmIntSchld)(Sub(f)
                    f.PIntRG2.SelectedIndex = 1
                    ClickCell(f.grdCandidate, 0, "STATUS")
                    hand.Answer(Of frmIntSchldEntry)(Sub(d)
                        d.cmdSave.PerformClick()
                        If d.DialogResult <> DialogResult.OK Then d.Close()
                    End Sub)
                    f.cmdAdd.PerformClick()
                    f.cmdCancel.PerformClick()
                End Sub)
                list.barInter.PerformClick()
                win.Close()
                NoMessages(hand)
            End Using
            Assert.Equal(21, MyCon.ExecuteScalar("select curstatus from shortlisted where cntcode=1"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from intschdulemaster where curstatus=2"))
                     End Sub)
    End Sub
End Class
