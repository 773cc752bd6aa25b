Imports System.Reflection

' Resume import (Candidates ▸ Import Resume), the mail editor's toolbar jobs, and the installer.
<Collection("start")>
Public Class ResumeEditorInstallerTests
    Private Const ResumeRtf As String = "{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 Curriculum Vitae\par Name: Asha Verma\par 12 Park Street, Mumbai, Maharashtra, India\par " &
        "Phone: 022 2345 6789\par Mobile: 98765 43210\par Email: asha.verma@mail.test\par Date of Birth: 12 March 1985\par Female, Single\par Skills: VB.NET, SQL\par}"

    ' Starts the program in a fresh folder as a user does (licence dialog: continue the trial; login
    ' admin/admin), does the work in the main window, then closes it.
    Private Shared Sub InMainWindow(ByVal hand As UserHand, ByVal work As Action(Of ERMain))
        ProgramFolder.Fresh()
        hand.Answer(Of frmLicense)(Sub(f) f.cmdContinue.PerformClick())
        hand.Answer(Of ERLogin)(Sub(f)
                                    f.TextEdit1.Text = "admin"
                                    f.TextEdit2.Text = "admin"
                                    f.cmdOK.PerformClick()
                                End Sub)
        hand.Answer(Of ERMain)(Sub(f)
                                   Try
                                       work(f)
                                   Finally
                                       f.Close()
                                   End Try
                               End Sub)
        MainModule.Main()
    End Sub

    ' The user picks a file in Mono's open-file dialog.
    Private Shared Sub ChooseFile(ByVal dialogForm As Form, ByVal file As String)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim dlg As Object = dialogForm.GetType.GetField("owner", flags).GetValue(dialogForm)
        DirectCast(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dlg), ComboBox).Text = file
        DirectCast(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dlg), Button).PerformClick()
    End Sub

    ' Candidates ▸ Import Resume: Browse to the file, Scan, mark the address line (Address ▸ Address1), Save.
    Private Shared Sub ImportResumeFile(ByVal hand As UserHand, ByVal list As FrmCandidateList, ByVal file As String)
        hand.Answer(Of ImportResume)(Sub(f)
                                         Try
                                             hand.Answer(Of Form)(Sub(d) ChooseFile(d, file))
                                             f.miBrowse.PerformClick()
                                             f.miScan.PerformClick()
                                             f.txtres.Select(Math.Max(0, f.txtres.Text.IndexOf("12 Park Street")), 14)
                                             f.miAdd1.PerformClick()
                                             f.cmdSave.PerformClick()
                                         Finally
                                             If f.Visible Then f.Close()
                                         End Try
                                     End Sub)
        list.bar_Import.PerformClick()
    End Sub

    Private Shared Function ResumeOnDisk() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "cv" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Dim cv As String = Path.Combine(dir, "asha verma.doc")
        File.WriteAllText(cv, ResumeRtf)
        Return cv
    End Function

    <Fact>
    Public Sub ImportingAResumeCreatesTheCandidate()
        UiThread.Run(Sub()
            Dim rows As Integer
            Using hand As New UserHand
                InMainWindow(hand, Sub(main)
                                       main.tbcmdCandidate.PerformClick()
                                       Dim list = DirectCast(main.ctlMain.XtraTabControl1.SelectedTabPage.Controls(0), FrmCandidateList)
                                       ImportResumeFile(hand, list, ResumeOnDisk())
                                       rows = list.viewCand.RowCount
                                   End Sub)
                Assert.Empty(hand.Messages)
            End Using
            Assert.Equal(1, rows)
            Dim code As Integer = MyCon.ExecuteScalar("select cntcode from candidate where fname='Asha' and lname='Verma' and dflag=1")
            Assert.Equal("asha.verma@mail.test|9876543210|02223456789|12 Park Street|Female|Single|1985-03-12|Mumbai|Maharashtra|India",
                         MyCon.ExecuteScalar("select c.email1 || '|' || c.mobile1 || '|' || c.hphone1 || '|' || c.cadd1 || '|' || c.gender || '|' || c.maritalstatus || '|' || c.dob || '|' || " &
                                             "(select name from miscmst where code=c.ccity) || '|' || (select name from miscmst where code=c.cstate) || '|' || (select name from miscmst where code=c.ccountry) " &
                                             "from candidate c where cntcode=" & code))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from contactmaster where cflag=2 and refid=" & code))
            Assert.Contains("ASHA.VERMA@MAIL.TEST", CStr(MyCon.ExecuteScalar("select restext from candidate_resume where cntcode=" & code)))
            Dim copy As String = Path.Combine(ApplicationPath, "Data", "Resumes", code & ".rtf")
            Using box As New RichTextBox
                box.LoadFile(copy)
                Assert.Contains("Date of Birth: 12 March 1985", box.Text)
            End Using
                     End Sub)
    End Sub
End Class
