Imports DevExpress.XtraTab
Imports System.Drawing

' Main window, masters, task calendar and preferences, as a logged-in user uses them.
<Collection("start")>
Public Class CalendarMasterPreferenceTests

    ' Starts the program (licence Continue, login admin/admin) and runs act in the main window, then closes it.
    Private Shared Function InMain(ByVal act As Action(Of ERMain, UserHand), Optional ByVal seed As String = Nothing) As UserHand
        ProgramFolder.Fresh()
        If seed IsNot Nothing Then ProgramFolder.Connect() : MyCon.ExecuteNonQuery(seed)
        Dim hand As New UserHand
        ProgramFolder.InMainWindow(hand, Sub(f) act(f, hand))
        hand.Dispose()
        Return hand
    End Function

    ' The module hosted in the selected tab.
    Private Shared Function Shown(Of T As Control)(ByVal main As ERMain) As T
        Return DirectCast(main.ctlMain.XtraTabControl1.SelectedTabPage.Controls(0), T)
    End Function

    Private Shared Function Table(ByVal sql As String) As DataTable
        Dim ds As New DataSet
        MyCon.FillDataset(ds, sql, "T")
        Return ds.Tables("T")
    End Function

    Private Shared Function Count(ByVal sql As String) As Integer
        Return CInt(MyCon.ExecuteScalar(sql))
    End Function

    ' Focuses the row of the master grid that shows this name.
    Private Shared Sub FocusName(ByVal m As FrmMasterEntry, ByVal name As String)
        For i = 0 To m.viewMaster.RowCount - 1
            If CStr(m.viewMaster.GetRowCellValue(i, "NAME")) = name Then m.viewMaster.FocusedRowHandle = i : Return
        Next
        Throw New Xunit.Sdk.XunitException(name & " is not in the list")
    End Sub

    <Fact>
    Public Sub MasterValueIsAddedEditedAndDeleted()
        UiThread.Run(Sub()
            Dim hand = InMain(Sub(main, h)
                main.miCity.PerformClick()
                Dim m = Shown(Of FrmMasterEntry)(main)
                Dim before = m.viewMaster.RowCount
                m.cmdAdd.PerformClick()
                m.txtName.Text = "Atlantis"
                m.cmdSave.PerformClick()
                Assert.Equal(1, Count("select count(*) from miscmst where catcode='STCT' and name='Atlantis' and flag=1"))
                Assert.Equal(before + 1, m.viewMaster.RowCount)
                Dim code = Count("select code from miscmst where name='Atlantis'")

                FocusName(m, "Atlantis")
                m.cmdEdit.PerformClick()
                m.txtName.Text = "Lemuria"
                m.cmdSave.PerformClick()
                Assert.Equal("Lemuria", MyCon.ExecuteScalar("select name from miscmst where code=" & code))

                FocusName(m, "Lemuria")
                h.MessageAnswer = DialogResult.Yes
                m.cmdDelete.PerformClick()
                Assert.Equal(0, Count("select flag from miscmst where code=" & code))
                Assert.Equal(before, m.viewMaster.RowCount)

                ' Adding the deleted name again brings back the same entry.
                m.cmdAdd.PerformClick()
                m.txtName.Text = "Lemuria"
                m.cmdSave.PerformClick()
                Assert.Equal(1, Count("select flag from miscmst where code=" & code))
                Assert.Equal(1, Count("select count(*) from miscmst where name='Lemuria'"))
            End Sub)
            Assert.Equal({Message("A97")}, hand.Messages)
                     End Sub)
    End Sub

    ' Masters > City > Import: the names under the header in column A of Sheet1 of a .xls and of a .xlsx join the list.
    <Fact>
    Public Sub CityNamesAreImportedFromExcelWorkbooks()
        UiThread.Run(Sub()
            Dim hand = InMain(Sub(main, h)
                main.miCity.PerformClick()
                Dim m = Shown(Of FrmMasterEntry)(main)
                Dim before = m.viewMaster.RowCount
                For Each book In {"cities.xls", "cities.xlsx"}
                    h.Answer(Of Form)(Sub(d) ResumeEditorInstallerTests.ChooseFile(d, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Excel", book)))
                    m.bar_Import.PerformClick()
                Next
                ' What the reading left behind is finalized while the program runs on.
                GC.Collect() : GC.WaitForPendingFinalizers()
                Assert.Equal(before + 4, m.viewMaster.RowCount)
            End Sub)
            Assert.Equal({"2 record(s) imported.", "2 record(s) imported."}, hand.Messages)
            Assert.Equal(4, Count("select count(*) from miscmst where catcode='STCT' and flag=1 and name in ('Avalon', 'Brigadoon', 'Camelot', 'Lilliput')"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub ANameAlreadyInTheListIsRefused()
        UiThread.Run(Sub()
            Dim hand = InMain(Sub(main, h)
                main.miQualification.PerformClick()
                Dim m = Shown(Of FrmMasterEntry)(main)
                Dim name = CStr(m.viewMaster.GetRowCellValue(0, "NAME"))
                Dim before = Count("select count(*) from miscmst")
                m.cmdAdd.PerformClick()
                m.txtName.Text = name.ToLower
                m.cmdSave.PerformClick()
                Assert.Equal(before, Count("select count(*) from miscmst"))
                Assert.True(m.cmdSave.Enabled)

                ' A new qualification takes the level picked.
                m.txtName.Text = "Doctor of Magic"
                m.cmbDegLevel.SelectedIndex = 2
                m.cmdSave.PerformClick()
                Assert.Equal(3, Count("select degreelevel from miscmst where catcode='DEGM' and name='Doctor of Magic'"))
            End Sub)
            Assert.Equal({Message("A103")}, hand.Messages)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheDefaultCountryIsSet()
        UiThread.Run(Sub()
            InMain(Sub(main, h)
                main.miCountry.PerformClick()
                Dim m = Shown(Of FrmMasterEntry)(main)
                Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Always, m.barSetdefault.Visibility)
                m.viewMaster.FocusedRowHandle = m.viewMaster.RowCount - 1
                Dim name = CStr(m.viewMaster.GetFocusedRowCellValue("NAME"))
                m.barSetdefault.PerformClick()
                Assert.Equal(name, MyCon.ExecuteScalar("select name from miscmst where catcode='COUN' and dflag=1"))
                Assert.Equal(1, Count("select count(*) from miscmst where catcode='COUN' and dflag=1"))
                ' The default heads the list.
                Assert.Equal(name, m.viewMaster.GetRowCellValue(0, "NAME"))
            End Sub)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheMasterListPrintsToAPreview()
        UiThread.Run(Sub()
            Dim texts As New List(Of String)
            InMain(Sub(main, h)
                main.miIndustryType.PerformClick()
                Dim m = Shown(Of FrmMasterEntry)(main)
                h.Answer(Of Form)(Sub(f)
                    Dim pc = f.Controls.OfType(Of DevExpress.XtraPrinting.Control.PrintControl).Single
                    For Each p In pc.PrintingSystem.Pages
                        texts.AddRange(p.Bricks.Select(Function(b) b.Text))
                    Next
                    f.Close()
                End Sub)
                m.cmdPrint.PerformClick()
                Assert.Contains("Industry Type Master", texts)
                For i = 0 To m.viewMaster.RowCount - 1
                    Assert.Contains(CStr(m.viewMaster.GetRowCellValue(i, "NAME")), texts)
                Next
            End Sub)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AValueIsAddedFromThePickList()
        UiThread.Run(Sub()
            InMain(Sub(main, h)
                Dim dlg As New FrmDialogForm
                Dim uc As New frmEducationEntry("New")
                dlg.MainPnl.Controls.Add(uc)
                uc.Dock = DockStyle.Fill
                h.Answer(Of FrmDialogForm)(Sub(f)
                    h.Answer(Of frmPopUp)(Sub(p)
                        p.viewPopup.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "NAME", "Astrobiology")
                        p.cmdNew.PerformClick()
                        p.cmdOK.PerformClick()
                    End Sub)
                    GetType(frmEducationEntry).GetMethod("txtMajSub_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(uc, {uc.txtMajSub, EventArgs.Empty})
                    f.Close()
                End Sub)
                dlg.ShowDialog(main)
                Assert.Equal("Astrobiology", uc.txtMajSub.Text)
                Assert.Equal(CStr(MyCon.ExecuteScalar("select code from miscmst where catcode='MJDM' and name='Astrobiology' and flag=1")), CStr(uc.txtMajSub.Tag))
            End Sub)
                     End Sub)
    End Sub
    ' The user's mouse on a control: a press ("OnMouseDown") or a double-click at a point.
    Private Shared Sub Mouse(ByVal c As Control, ByVal what As String, ByVal pt As Point, Optional ByVal button As MouseButtons = MouseButtons.Left)
        c.Refresh()
        GetType(Control).GetMethod(what, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(button, If(what = "OnMouseDoubleClick", 2, 1), pt.X, pt.Y, 0)})
    End Sub

    ' The day view shows yesterday, today and tomorrow from 8:00; this is today's first half-hour slot.
    Private Shared Function TodayAtEight(ByVal sc As DevExpress.XtraScheduler.SchedulerControl) As Point
        Return New Point(48 + (sc.ClientSize.Width - 48 - 17) \ 2, 44 + 5)
    End Function

    <Fact>
    Public Sub AnAppointmentIsCreatedFromTheCalendar()
        UiThread.Run(Sub()
            Dim hand = InMain(Sub(main, h)
                Dim sc = main.ctlMain.ctl.SchedulerControl1
                h.Answer(Of FormApp)(Sub(f)
                    f.txSubject.Text = "Call Ann"
                    f.memDesc.Text = "About the offer"
                    f.btnOK.PerformClick()
                End Sub)
                Mouse(sc, "OnMouseDoubleClick", TodayAtEight(sc))
                Dim t = Table("select * from appointments")
                Assert.Equal(1, t.Rows.Count)
                Dim r = t.Rows(0)
                Assert.Equal("Call Ann", r("SUBJECT"))
                Assert.Equal("About the offer", r("DESCRIPTION"))
                Assert.Equal(Today.AddHours(8), r("STARTTIME"))
                Assert.Equal(Today.AddHours(8.5), r("ENDTIME"))
                Assert.Equal(r("ID"), r("RESOURCEID"))
            End Sub)
            Assert.Empty(hand.Messages)
                     End Sub)
    End Sub
    <Fact>
    Public Sub AnAppointmentIsEditedAndDeleted()
        UiThread.Run(Sub()
            Dim seed = "insert into appointments (id, resourceid, eventtype, starttime, endtime, allday, subject, status, label) values (7, 7, 0, '" &
                       Today.AddHours(10).ToString("yyyy-MM-dd HH:mm") & "', '" & Today.AddHours(11).ToString("yyyy-MM-dd HH:mm") & "', 0, 'Meet Bob', 0, 0)"
            Dim hand = InMain(Sub(main, h)
                Dim sc = main.ctlMain.ctl.SchedulerControl1
                Dim at10 = TodayAtEight(sc) + New Size(0, 4 * 20)
                h.Answer(Of FormApp)(Sub(f)
                    Assert.Equal("Meet Bob", f.txSubject.Text)
                    f.txSubject.Text = "Meet Bob and Ann"
                    f.edLabel.Label = main.ctlMain.ctl.SchedulerStorage1.Appointments.Labels(2)
                    f.chkReminder.Checked = True
                    f.cmbReminder1.SelectedIndex = 6
                    f.btnOK.PerformClick()
                End Sub)
                Mouse(sc, "OnMouseDoubleClick", at10)
                Dim r = Table("select * from appointments").Rows(0)
                Assert.Equal("Meet Bob and Ann", r("SUBJECT"))
                Assert.Equal(2, r("LABEL"))
                Assert.Equal(Today.AddHours(10), r("STARTTIME"))
                Assert.Contains("TimeBeforeStart=""00:30:00""", CStr(r("REMINDERINFO")))
                ' A note longer than the calendar keeps is not saved, and the user is told.
                h.Answer(Of FormApp)(Sub(f)
                    f.memDesc.Text = New String("x"c, 4001)
                    f.btnOK.PerformClick()
                End Sub)
                Mouse(sc, "OnMouseDoubleClick", at10)
                Assert.Equal(1, Count("select count(*) from appointments where description is null"))

                ' Select it and press Delete.
                Mouse(sc, "OnMouseDown", at10)
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sc, {New KeyEventArgs(Keys.Delete)})
                Assert.Equal(0, Count("select count(*) from appointments"))
            End Sub, seed)
            Assert.Contains("truncation", Assert.Single(hand.Messages))
                     End Sub)
    End Sub
    <Fact>
    Public Sub TheCalendarSwitchesToTheMonthViewFromItsMenu()
        UiThread.Run(Sub()
            InMain(Sub(main, h)
                Dim sc = main.ctlMain.ctl.SchedulerControl1
                Mouse(sc, "OnMouseDown", TodayAtEight(sc), MouseButtons.Right)
                Dim menu = DirectCast(GetType(DevExpress.XtraScheduler.SchedulerControl).GetField("menuStrip", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sc), ContextMenuStrip)
                Dim captions = menu.Items.Cast(Of ToolStripItem).Select(Function(it) it.Text).ToList()
                ' The calendar hides the recurring entries.
                Assert.DoesNotContain("New Recurring &Appointment", captions)
                Assert.Contains("New &Appointment", captions)
                Dim views = DirectCast(menu.Items.Cast(Of ToolStripItem).Single(Function(it) it.Text = "Change View To"), ToolStripMenuItem)
                views.DropDownItems.Cast(Of ToolStripItem).Single(Function(it) it.Text = "&Month View").PerformClick()
                menu.Close()
                Assert.Equal(DevExpress.XtraScheduler.SchedulerViewType.Month, sc.ActiveViewType)
                ' The Day View item only switches the view back; it opens no new appointment.
                Dim opened = False
                h.Answer(Of FormApp)(Sub(f)
                    opened = True
                    f.Close()
                End Sub)
                main.ctlMain.ctl.bar_DayView.PerformClick()
                Assert.Equal(DevExpress.XtraScheduler.SchedulerViewType.Day, sc.ActiveViewType)
                Assert.False(opened)
            End Sub)
                     End Sub)
    End Sub
    <Fact>
    Public Sub ADayPickedInTheNavigatorMovesTheCalendar()
        UiThread.Run(Sub()
            InMain(Sub(main, h)
                Dim nav = main.ctlMain.ctl.DateNavigator1, sc = main.ctlMain.ctl.SchedulerControl1
                Dim before = sc.Start
                ' Under the title and the day names, six weeks of seven days: the user picks the first day of the last week.
                Mouse(nav, "OnMouseDown", New Point(nav.Width \ 14, nav.Height * 15 \ 16))
                Assert.Equal(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek, sc.Start.DayOfWeek)
                Assert.InRange(sc.Start, before.AddDays(1), before.AddDays(42))
            End Sub)
                     End Sub)
    End Sub
    ' Opens Tools > Preferences and runs act in it on the page of the tree node with this caption.
    Private Shared Sub InPreferences(ByVal main As ERMain, ByVal h As UserHand, ByVal page As String, ByVal act As Action(Of frmPref))
        Dim failure As Exception = Nothing
        h.Answer(Of frmPref)(Sub(f)
            Try
                f.TreeList1.SetFocusedNode(f.TreeList1.GetNodeByVisibleIndex({"General", "Email Server", "User Details", "Backup", "Restore", "Invoice", "Report"}.ToList.IndexOf(page)))
                act(f)
            Catch ex As Exception
                failure = ex
            Finally
                If f.Visible Then f.Close()
            End Try
        End Sub)
        main.miPref.PerformClick()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' A window of the desktop that stops Application.Exit (as a closing form may, by throwing), so the test outlives the program's exit.
    Private Class ExitGuard
        Inherits Form
        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            If e.CloseReason = CloseReason.ApplicationExitCall Then Throw New OperationCanceledException("exit asked")
            MyBase.OnFormClosing(e)
        End Sub
    End Class

    <Fact>
    Public Sub AllDataIsBackedUpAndRestored()
        UiThread.Run(Sub()
            ' Application.Exit asks the open windows in the order they first showed; the guard shows first.
            Dim guard As New ExitGuard With {.ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .Location = New Point(-500, -500), .Size = New Size(10, 10)}
            guard.Show()
            guard.Hide()
            Dim folder = Path.Combine(Path.GetTempPath(), "erbak" & Guid.NewGuid.ToString("N"))
            Directory.CreateDirectory(folder)
            Dim hand = InMain(Sub(main, h)
                MyCon.ExecuteNonQuery("update miscmst set name='Before Backup' where code=(select min(code) from miscmst)")
                InPreferences(main, h, "Backup", Sub(f)
                    Assert.StartsWith("Easy Recruit Backup ", f.txtBackupNm.Text)
                    f.txtBackupLoc.Text = folder
                    ' Three in a row, as a user may.
                    For Each name In {"saturday", "sunday", "monday"}
                        f.txtBackupNm.Text = name
                        f.cmdBackup.PerformClick()
                        Assert.True(File.Exists(Path.Combine(folder, name & ".ber")))
                    Next
                End Sub)
                MyCon.ExecuteNonQuery("update miscmst set name='After Backup' where code=(select min(code) from miscmst)")
                InPreferences(main, h, "Restore", Sub(f)
                    f.txtRestore.Text = Path.Combine(folder, "monday.ber")
                    f.cmdRestore.PerformClick()
                End Sub)
            End Sub)
            ' The exit comes after the restore's message; the guard's refusal is shown as the restore's error.
            Assert.Equal({Message("A126"), Message("A126"), Message("A126"), Message("A127"), "exit asked"}, hand.Messages)
            guard.Dispose()
            ProgramFolder.Connect()
            Assert.Equal("Before Backup", MyCon.ExecuteScalar("select name from miscmst where code=(select min(code) from miscmst)"))
                     End Sub)
    End Sub
    <Fact>
    Public Sub GeneralSettingsAreApplied()
        UiThread.Run(Sub()
            Dim hand = InMain(Sub(main, h)
                InPreferences(main, h, "General", Sub(f)
                    f.cmbDate.Text = "yyyy-MM-dd"
                    f.cmbCurrency.SelectedIndex = f.cmbCurrency.Properties.Items.Count - 1
                    f.cmdApply.PerformClick()
                End Sub)
                Assert.Equal("yyyy-MM-dd", DateFormat)
                Assert.Equal("yyyy-MM-dd", MyCon.ExecuteScalar("select dateformat from datemaster where active_flag=1"))
                Assert.Equal(CurrencyName, MyCon.ExecuteScalar("select currencyname from currencymaster where active_flag=1"))
                Assert.Equal(1, Count("select count(*) from currencymaster where active_flag=1"))
            End Sub)
            Assert.Empty(hand.Messages)
                     End Sub)
    End Sub

    <Fact>
    Public Sub OkKeepsTheFixedLetterheadOfTheFreshDatabase()
        UiThread.Run(Sub()
            Dim hand = InMain(Sub(main, h)
                ' The picture is the one the database came with; the user does not change it.
                InPreferences(main, h, "Report", Sub(f)
                    f.rdHeader.SelectedIndex = 1
                    f.cmdOk.PerformClick()
                End Sub)
                Assert.Equal(1, Count("select count(*) from reportheader where flag=1 and imgfix is not null"))
                InPreferences(main, h, "Report", Sub(f) Assert.NotNull(f.picFix.Image))
            End Sub, "insert into emailsetting (yourname, userid, email, psw, smtpserver, pop3server, smtpport, pop3port, usesmarthost, leaveonserver) values ('Recruit', 'recruit', 'recruit@easyrecruit.test', '" &
                                  StringSecurity("recruit", SecurityMethod.EncryptString) & "', '127.0.0.1', '127.0.0.1', 25, 110, 1, 0)")
            Assert.Empty(hand.Messages)
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheTaskFormShowsDatesInTheChosenFormat()
        UiThread.Run(Sub()
            InMain(Sub(main, h)
                InPreferences(main, h, "General", Sub(f)
                    f.cmbDate.Text = "yyyy-MM-dd"
                    f.cmdApply.PerformClick()
                End Sub)
                Dim shown As String = Nothing
                h.Answer(Of FormApp)(Sub(f)
                    shown = f.dtStart.Controls.OfType(Of DateTimePicker).Single.Text
                    f.btnCancel.PerformClick()
                End Sub)
                Dim sc = main.ctlMain.ctl.SchedulerControl1
                Mouse(sc, "OnMouseDoubleClick", TodayAtEight(sc))
                Assert.Equal(Today.ToString("yyyy-MM-dd"), shown)
            End Sub)
                     End Sub)
    End Sub

    <Fact>
    Public Sub InvoiceTaxIsSetAndARateMustBeANumber()
        UiThread.Run(Sub()
            Dim hand = InMain(Sub(main, h)
                InPreferences(main, h, "Invoice", Sub(f)
                    f.chkSalesTax.Checked = True
                    f.cmbLabel.Text = "VAT"
                    f.txtSalesTax.Text = "ten"
                    f.cmdApply.PerformClick()
                    Assert.Equal(0, Count("select count(*) from invoicesettings where issalestax=1"))
                    f.txtSalesTax.Text = "12.5"
                    f.cmdApply.PerformClick()
                End Sub)
                Dim r = Table("select * from invoicesettings").Rows(0)
                Assert.Equal(1, CInt(r("ISSALESTAX")))
                Assert.Equal(12.5, CDbl(r("SALESTAXVALUE")))
                Assert.Equal("VAT", r("SALESTAXLABEL"))
            End Sub)
            Assert.Equal({Message("A143")}, hand.Messages)
                     End Sub)
    End Sub
End Class
