Imports System.Drawing
Imports System.Reflection
Imports System.Text.RegularExpressions

' Resume import (Candidates ▸ Import Resume), the mail composer's toolbar jobs, and install/uninstall on a copy of
' the program. (The installer's trial start is covered by StartTests.)
<Collection("start")>
Public Class ResumeEditorInstallerTests
    Friend Const ResumeRtf As String = "{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 Curriculum Vitae\par Name: Asha Verma\par 12 Park Street, Mumbai, Maharashtra, India\par " &
        "Phone: 022 2345 6789\par Mobile: 98765 43210\par Email: asha.verma@mail.test\par Date of Birth: 12 March 1985\par Female, Single\par Skills: VB.NET, SQL\par}"

    ' Starts the program in a fresh folder as a user does (licence dialog: continue the trial; login
    ' admin/admin), does the work in the main window, then closes it.
    Private Shared Sub InMainWindow(ByVal hand As UserHand, ByVal work As Action(Of ERMain))
        ProgramFolder.Fresh()
        ProgramFolder.InMainWindow(hand, work)
    End Sub

    ' The user picks a file in Mono's open-file dialog.
    Friend Shared Sub ChooseFile(ByVal dialogForm As Form, ByVal file As String)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim dlg As Object = dialogForm.GetType.GetField("owner", flags).GetValue(dialogForm)
        DirectCast(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dlg), ComboBox).Text = file
        DirectCast(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dlg), Button).PerformClick()
    End Sub

    ' Candidates ▸ Import Resume: Browse to the file, Scan, mark the address line (Address ▸ Address1, or with the
    ' Address1 row focused, the Insert key), Save.
    Private Shared Sub ImportResumeFile(ByVal hand As UserHand, ByVal list As FrmCandidateList, ByVal file As String, Optional ByVal insertKey As Boolean = False)
        hand.Answer(Of ImportResume)(Sub(f)
                                         Try
                                             hand.Answer(Of Form)(Sub(d) ChooseFile(d, file))
                                             f.miBrowse.PerformClick()
                                             f.miScan.PerformClick()
                                             f.txtres.Select(Math.Max(0, f.txtres.Text.IndexOf("12 Park Street")), 14)
                                             If insertKey Then
                                                 f.VGrid.FocusedRow = f.Add1
                                                 GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtres, {New KeyEventArgs(Keys.Insert)})
                                             Else
                                                 f.miAdd1.PerformClick()
                                             End If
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
    ' The same person imported again: the program asks (A117) and, on Yes, updates the candidate it has.
    <Fact>
    Public Sub ImportingTheSamePersonAgainUpdatesTheExistingCandidate()
        UiThread.Run(Sub()
            Using hand As New UserHand
                InMainWindow(hand, Sub(main)
                                       main.tbcmdCandidate.PerformClick()
                                       Dim list = DirectCast(main.ctlMain.XtraTabControl1.SelectedTabPage.Controls(0), FrmCandidateList)
                                       Dim cv As String = ResumeOnDisk()
                                       ImportResumeFile(hand, list, cv)
                                       File.WriteAllText(cv, ResumeRtf.Replace("98765 43210", "91234 56789"))
                                       hand.MessageAnswer = DialogResult.Yes
                                       ImportResumeFile(hand, list, cv)
                                   End Sub)
                Assert.Equal({Message("A117")}, hand.Messages)
            End Using
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from candidate"))
            Assert.Equal("9123456789", MyCon.ExecuteScalar("select mobile1 from candidate"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from contactmaster where cflag=2"))
            Assert.Equal(1, MyCon.ExecuteScalar("select count(*) from candidate_resume"))
                     End Sub)
    End Sub

    ' Installer1 as the README runs it, from a fresh copy of the program: AppPath and the shortcuts name that
    ' copy's file and the default login is shown; Uninstall removes the shortcuts and empties the copy's Data.
    <Fact>
    Public Sub InstallPointsTheShortcutsAtTheProgramAndUninstallRemovesThemAndItsData()
        UiThread.Run(Sub()
            Dim dir As String = ProgramFolder.Fresh()
            Dim exe As String = Path.Combine(dir, "Easy Recruit.exe")
            File.Copy(GetType(Installer1).Assembly.Location, exe)
            Dim setup = DirectCast(Assembly.LoadFile(exe).CreateInstance("EasyRecruit.Installer1"), System.Configuration.Install.Installer)
            setup.Context = New System.Configuration.Install.InstallContext()
            Dim desktop As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), ComTitle & ".lnk")
            Dim menu As String = "/" & ComTitle & "/" & ComTitle & ".lnk"
            Directory.CreateDirectory(Path.GetDirectoryName(desktop))
            Using hand As New UserHand
                setup.Install(New Hashtable)
                Assert.StartsWith("Default user-name=admin and default password=admin.", hand.Messages.Single())
            End Using
            Assert.Equal(dir & "/", Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\SYSERDK").GetValue("AppPath"))
            Assert.Contains("Target=" & exe, File.ReadAllLines(desktop))
            Assert.Contains("Target=" & exe, File.ReadAllLines(menu))
            setup.Uninstall(Nothing)
            Assert.False(File.Exists(desktop))
            Assert.False(File.Exists(menu))
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(dir, "Data")))
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheInsertKeyPutsTheSelectedTextInTheFocusedRow()
        UiThread.Run(Sub()
            Using hand As New UserHand
                InMainWindow(hand, Sub(main)
                                       main.tbcmdCandidate.PerformClick()
                                       ImportResumeFile(hand, DirectCast(main.ctlMain.XtraTabControl1.SelectedTabPage.Controls(0), FrmCandidateList), ResumeOnDisk(), True)
                                   End Sub)
                Assert.Empty(hand.Messages)
            End Using
            Assert.Equal("12 Park Street", MyCon.ExecuteScalar("select cadd1 from candidate where fname='Asha' and lname='Verma'"))
                     End Sub)
    End Sub

    ' Tools ▸ Import Resume (frmExtractResume): the user picks the file, completes the form and saves; the candidate
    ' is made with the resume copied under Data\Resumes.
    <Fact>
    Public Sub ImportResumeFromTheToolsMenuMakesTheCandidate()
        UiThread.Run(Sub()
            Using hand As New UserHand
                InMainWindow(hand, Sub(main)
                                       Dim pick = Sub(box As Control, name As String)
                                                      hand.Answer(Of frmPopUp)(Sub(p)
                                                                                   For i As Integer = 0 To p.viewPopup.RowCount - 1
                                                                                       If CStr(p.viewPopup.GetRowCellValue(i, p.viewPopup.Columns(1))) = name Then p.viewPopup.FocusedRowHandle = i
                                                                                   Next
                                                                                   p.cmdOK.PerformClick()
                                                                               End Sub)
                                                      box.GetType.GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                                                  End Sub
                                       hand.Answer(Of Form)(Sub(d) ChooseFile(d, ResumeOnDisk()))
                                       hand.Answer(Of FrmDialogForm)(Sub(f)
                                                                         Dim x = DirectCast(f.MainPnl.Controls(0), frmExtractResume)
                                                                         x.txtAdd1.Text = "12 Park Street"
                                                                         pick(x.txtCity1, "London")
                                                                         x.lstWorkType.SetItemChecked(2, True)
                                                                         pick(x.txtPosLvl, "Middle Management")
                                                                         x.txtExperience.Text = "5"
                                                                         x.cmdSave.PerformClick()
                                                                         If f.Visible Then f.Close()
                                                                     End Sub)
                                       main.popupTools.GetMenu().Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Import Resume").PerformClick()
                                   End Sub)
                Assert.Empty(hand.Messages)
            End Using
            Dim code As Integer = MyCon.ExecuteScalar("select cntcode from candidate where fname='Asha' and lname='Verma' and dflag=1")
            Assert.Equal(ApplicationPath & "\Data\Resumes\" & code & ".rtf", MyCon.ExecuteScalar("select resumepath from candidate where cntcode=" & code))
            Using box As New RichTextBox
                box.LoadFile(Path.Combine(ApplicationPath, "Data", "Resumes", code & ".rtf"))
                Assert.Contains("Date of Birth: 12 March 1985", box.Text)
            End Using
                     End Sub)
    End Sub

    ' The compose editor, hosted as frmSendMail hosts HtmlEditor1 (docked in a panel of a shown window).
    Private Shared Sub InComposer(ByVal work As Action(Of TelteVex.HTMLEditor))
        Using host As New Form With {.Width = 900, .Height = 400}, ed As New TelteVex.HTMLEditor With {.Dock = DockStyle.Fill}
            host.Controls.Add(ed)
            host.Show()
            Application.DoEvents()
            work(ed)
        End Using
    End Sub

    <Fact>
    Public Sub TheComposerGivesBackTheHtmlItWasGiven()
        UiThread.Run(Sub()
            Dim html As String = Nothing
            InComposer(Sub(ed)
                           ed.AssignHTML("<p>Dear <b>Asha</b>,</p><p>Your interview is on <i>Monday</i> at 10.</p>")
                           html = ed.HTMLCode()
                       End Sub)
            Assert.Contains("Dear <B>Asha</B>,", html)
            Assert.Contains("Your interview is on <I>Monday</I> at 10.", html)
                     End Sub)
    End Sub

    ' Select All (right-click menu), then the Bold and Italic buttons.
    <Fact>
    Public Sub BoldAndItalicButtonsFormatTheSelection()
        UiThread.Run(Sub()
            Dim html As String = Nothing
            InComposer(Sub(ed)
                           ed.AssignHTML("<p>Hello team</p>")
                           ed.tSelectAll.PerformClick()
                           ed.iBold.PerformClick()
                           ed.iItalic.PerformClick()
                           html = ed.HTMLCode()
                       End Sub)
            Assert.Matches("<B><I>Hello team</I></B>|<I><B>Hello team</B></I>", html)
                     End Sub)
    End Sub

    ' The font colour drop-down: clicking a swatch keeps the colour, closes the popup and colours the selection.
    <Fact>
    Public Sub PickingAFontColourColoursTheSelection()
        UiThread.Run(Sub()
            Dim html As String = Nothing, opened, open As Boolean
            InComposer(Sub(ed)
                           ed.AssignHTML("<p>Urgent</p>")
                           ed.tSelectAll.PerformClick()
                           Dim popup = ed.popupControlContainer1
                           popup.ShowPopup(ed.PointToScreen(Point.Empty))
                           Application.DoEvents()
                           opened = popup.GetDropDown().Visible
                           Dim red As Control = popup.Controls.Cast(Of Control).First(Function(c) c.BackColor = Color.Red)
                           GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(red, {EventArgs.Empty})
                           Application.DoEvents()
                           open = popup.GetDropDown().Visible
                           html = ed.HTMLCode()
                       End Sub)
            Assert.True(opened)
            Assert.False(open)
            Assert.Matches("(?i)<FONT color=""?(red|#FF0000)""?>Urgent</FONT>", html)
                     End Sub)
    End Sub

    ' Insert Table: the table dialog's rows and columns become the table in the mail.
    <Fact>
    Public Sub InsertTableAddsTheTableAsSetInTheDialog()
        UiThread.Run(Sub()
            Dim html As String = Nothing
            Using hand As New UserHand
                hand.Answer(Of TablePropertyForm)(Sub(f)
                                                      f.numericRows.EditValue = 2
                                                      f.numericColumns.EditValue = 4
                                                      f.bInsert.PerformClick()
                                                  End Sub)
                InComposer(Sub(ed)
                               ed.AssignHTML("<p>Schedule:</p>")
                               ed.iTable.PerformClick()
                               html = ed.HTMLCode()
                           End Sub)
            End Using
            Dim table As String = Regex.Match(html, "(?is)<table.*</table>").Value
            Assert.Equal(2, Regex.Matches(table, "(?i)<tr\b").Count)
            Assert.Equal(8, Regex.Matches(table, "(?i)<td\b").Count)
            Assert.Contains("border=""1""", table)
                     End Sub)
    End Sub

    ' Page Properties (right-click menu): background colour and margins land on the mail's body.
    <Fact>
    Public Sub PagePropertiesSetTheBackgroundAndMargins()
        UiThread.Run(Sub()
            Dim html As String = Nothing
            Using hand As New UserHand
                hand.Answer(Of Global.HTMLEditor.PagePropertyForm)(Sub(f)
                                                     DirectCast(f.Controls.Find("numericBorderColor", True)(0), DevExpress.XtraEditors.ColorEdit).Color = Color.Yellow
                                                     DirectCast(f.Controls.Find("ntop", True)(0), DevExpress.XtraEditors.SpinEdit).EditValue = 20
                                                     DirectCast(f.Controls.Find("nLeft", True)(0), DevExpress.XtraEditors.SpinEdit).EditValue = 15
                                                     DirectCast(f.Controls.Find("bInsert", True)(0), Button).PerformClick()
                                                 End Sub)
                InComposer(Sub(ed)
                               ed.AssignHTML("<p>Hello</p>")
                               ed.tPageProperties.PerformClick()
                               html = ed.HTMLCode()
                           End Sub)
            End Using
            Dim body As String = Regex.Match(html, "(?i)<body[^>]*>").Value
            Assert.Matches("(?i)bgcolor=""(yellow|#FFFF00)""", body)
            Assert.Contains("topmargin=""20""", body)
            Assert.Contains("leftmargin=""15""", body)
                     End Sub)
    End Sub
End Class
