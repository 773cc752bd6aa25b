Imports System.Reflection
Imports DevExpress.XtraGrid

' Shortlisting candidates for a vacancy from Match Candidates, as a user does it from the Vacancies tab.
Public Class ShortlistTests

    ' A fresh program folder with the default masters, client "Acme" (code 1) with contact "Jane Roe"
    ' and its vacancy 1 "Tester" (position level 52), and two candidates of that level.
    Private Shared Sub Prepare()
        ProgramFolder.Fresh()
        ProgramFolder.Connect()
        MyCon.ExecuteNonQuery("INSERT INTO MISCMST (CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL,skillcatid) SELECT CATCODE, NAME, CODE, FLAG, DFLAG, DEGREELEVEL,skillcatid FROM MISCMSTDEFAULT")
        DateFormat = "dd/MM/yyyy"
        CurrencySymbol = "$"
        MyCon.ExecuteNonQuery("insert into client (clcode, clname, dflag) values (1, 'Acme', 1)")
        MyCon.ExecuteNonQuery("insert into contactmaster (cid, refid, fname, cflag) values (1, 1, 'Jane Roe', 0)")
        MyCon.ExecuteNonQuery("insert into vacancy (rqpcode, clcode, rqposition, rqposloc, noofpos, rqlevel, posrole, paypackg, posstatus, tenttime, dflag, reqdate, requireskills, paypackunit, jobtype, contactid) values (1, 1, 'Tester', 92, 1, 52, 'role', 50000, 'Still Vacant', current_date, 1, current_date, 'skills', 0, 'Permanent,', 1)")
        MyCon.ExecuteNonQuery("insert into vacancy_invoice (rqpcode, perflag, amount, pertype) values (1, 0, 10, 0)")
        MyCon.ExecuteNonQuery("insert into vacancy_edu (trnno, rqpcode, rqqualf) values (1, 1, 10)")
        For Each code As Integer In {1, 2}
            MyCon.ExecuteNonQuery("insert into candidate (cntcode, prefix, fname, lname, dflag, status, ccity, cstate, expctc, cposlvl) values (" & code & ", 'Mr.', 'Cand', 'No" & code & "', 1, 'Available', 92, 82, 60000, 52)")
        Next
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

    ' The user clicks the cell of a grid row in the given column.
    Private Shared Sub ClickCell(ByVal grid As GridControl, ByVal row As Integer, ByVal field As String)
        Dim view = CType(grid.MainView, Views.Grid.GridView)
        Dim dgv As DataGridView = FindGrid(grid)
        Dim r = dgv.GetCellDisplayRectangle(view.Columns.IndexOf(view.Columns(field)), row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(DataGridView).GetMethod("OnMouseDown", flags).Invoke(dgv, {e})
        GetType(DataGridView).GetMethod("OnMouseUp", flags).Invoke(dgv, {e})
        Application.DoEvents()
    End Sub

    Private Shared Function FindGrid(ByVal c As Control) As DataGridView
        For Each child As Control In c.Controls
            If TypeOf child Is DataGridView Then Return CType(child, DataGridView)
            Dim found = FindGrid(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ' Match Candidates, Search, Shortlist both results, Save: the new candidate is shortlisted for
    ' the vacancy (status 1, today) and shows in its shortlist grid; the one already shortlisted
    ' keeps its row and interview status.
    <Fact>
    Public Sub SaveShortlistAddsTheNewCandidatesToTheVacancy()
        UiThread.Run(Sub()
            Prepare()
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
End Class
