' Hosts the application's screens as tab pages in ctlMain's tab control. Toolbar and menu handlers
' build a new screen control and pass it to ShowControl with a caption and an icon from
' imgTabTitle. ShowControl matches an incoming control to an open tab by control Name, ignoring
' case, so each name gets one tab. A repeat request just selects that tab, unless a module-level
' change flag tied to the tab's caption asks for its content to be replaced. Those flags
' (ChangeInCandidate, ChangeInResume, clcancont and others) are shared state that ShowControl
' clears after a refresh. ShowReport and CloseControl also end in ShowControl.
Imports DevExpress.XtraTab
Public Class ERMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The caption is set after InitializeComponent so designer values cannot overwrite it;
    ''' ERMain_Load assigns it again.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.Text = ComTitle
    End Sub

#End Region

    ''' <summary>
    ''' Builds a new preview either from rpt or, when ComponenentPrint is True, from the grid
    ''' Component through the preview's PrintableComponentLink1, and then opens it in a tab. rpt is
    ''' used only in the report branch and Component only in the grid branch. The preview still goes
    ''' through ShowControl's name match, so if a tab already holds a control with the same Name,
    ''' that tab is selected and this preview is not added.
    ''' </summary>
    Public Sub ShowReport(ByRef rpt As DevExpress.XtraReports.UI.XtraReport, ByVal TitleBarText As String, _
                Optional ByVal ComponenentPrint As Boolean = False, Optional ByVal Component As DevExpress.XtraGrid.GridControl = Nothing, Optional ByRef TitleImage As System.Drawing.Image = Nothing)
        Dim PreviewCtl As New PreviewControl

        If ComponenentPrint = False Then
            ' The report's printing system is attached before CreateDocument so the generated
            ' pages render into this preview.
            PreviewCtl.PrintControl.PrintingSystem = rpt.PrintingSystem
            rpt.CreateDocument()
        Else

            PreviewCtl.PrintableComponentLink1.Component = Component
            ' All four margins are set to 10 before CreateDocument so the grid layout is built
            ' with them.
            PreviewCtl.PrintableComponentLink1.Margins.Left = 10
            PreviewCtl.PrintableComponentLink1.Margins.Right = 10
            PreviewCtl.PrintableComponentLink1.Margins.Top = 10
            PreviewCtl.PrintableComponentLink1.Margins.Bottom = 10
            PreviewCtl.PrintableComponentLink1.CreateDocument()
        End If

        ShowControl(PreviewCtl, TitleBarText, TitleImage)
    End Sub
    ''' <summary>
    ''' Finds the gpMain child whose Name matches ctlName, ignoring case, hides and disposes it,
    ''' then passes a neighbouring child to ShowControl. OtherCtl ends up as the child just after
    ''' the match if there is one, otherwise the last child before it. For children A, B, C, closing
    ''' B gives C and closing C gives B. With no match nothing is disposed and the last child is
    ''' passed on. With no children OtherCtl stays Nothing and ShowControl returns at once.
    ''' </summary>
    Public Sub CloseControl(ByVal ctlName As String)
        Dim i As Integer
        Dim blFound As Boolean = False
        Dim delCtl As Control
        Dim OtherCtl As Control = Nothing

        blFound = False

        For i = 0 To gpMain.Controls.Count - 1

            If gpMain.Controls(i).Name.ToString.ToUpper = ctlName.ToString.ToUpper Then

                blFound = True
                delCtl = gpMain.Controls(i)

            Else

                OtherCtl = gpMain.Controls(i)

                ' Stopping at the first child after the match makes that following neighbour win
                ' over earlier ones.
                If blFound Then
                    Exit For
                End If

            End If

        Next

        If blFound Then

            delCtl.Visible = False
            delCtl.Dispose()

        End If

        ShowControl(OtherCtl)

    End Sub
    ''' <summary>
    ''' Scans the open tabs for one whose first child has sctl's Name, ignoring case. If one is
    ''' found, that tab is selected and, for five known captions, sctl replaces the old content when
    ''' a related change flag is set. Otherwise a new tab is created with TitleBarText and
    ''' TitleImage, and sctl is docked to fill it.
    ''' </summary>
    Public Function ShowControl(ByVal sctl As Control, Optional ByVal TitleBarText As String = "", Optional ByRef TitleImage As System.Drawing.Image = Nothing) As Control
        Try

            Dim blFound As Boolean
            Dim i As Integer
            Dim page As XtraTabPage

            If sctl Is Nothing Then
                Exit Function
            End If

            blFound = False

            Application.DoEvents()
            For i = 0 To ctlMain.XtraTabControl1.TabPages.Count - 1
                ' A page is identified only by the Name of its first child, Controls.Item(0).
                If ctlMain.XtraTabControl1.TabPages(i).Controls.Item(0).Name.ToString.ToUpper = sctl.Name.ToString.ToUpper Then
                    blFound = True
                    Exit For
                End If
            Next
            ' After Exit For, i still indexes the matching page; with no match blFound stays False
            ' and i is not used.
            If blFound Then
                ctlMain.XtraTabControl1.SelectedTabPage = ctlMain.XtraTabControl1.TabPages(i)

                ' Each branch runs only when the caption matches and one of its flags is set. It
                ' disposes the old first child unless it is sctl itself, clears the page, adds
                ' sctl and docks it, then resets the flags listed in that branch. Without a flag
                ' the existing content stays and the new sctl is never shown.
                If ctlMain.XtraTabControl1.SelectedTabPage.Text.ToUpper = "CONTACTS" And (ChangeInCandidate = True Or ChangeInClient = True) Then
                    If ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0) IsNot sctl Then ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0).Dispose()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Clear()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Add(sctl)
                    SetControl(sctl)
                    If ChangeInCandidate Then ChangeInCandidate = False
                    If ChangeInClient Then ChangeInClient = False

                ElseIf ctlMain.XtraTabControl1.SelectedTabPage.Text.ToUpper = "CANDIDATES" And (ChangeInSchedule = True Or ChangeInResume = True) Then
                    If ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0) IsNot sctl Then ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0).Dispose()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Clear()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Add(sctl)
                    SetControl(sctl)
                    ' Only ChangeInResume is reset here, so a set ChangeInSchedule remains and can
                    ' still trigger the Clients branch later.
                    If ChangeInResume Then ChangeInResume = False


                ElseIf ctlMain.XtraTabControl1.SelectedTabPage.Text.ToUpper = "CLIENTS" And (ChangeInContacts = True Or ChangeInSchedule = True Or ChangeInVacancy = True) Then
                    If ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0) IsNot sctl Then ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0).Dispose()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Clear()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Add(sctl)
                    SetControl(sctl)
                    If ChangeInSchedule Then ChangeInSchedule = False
                    If ChangeInContacts Then ChangeInContacts = False
                    If ChangeInVacancy Then ChangeInVacancy = False

                ElseIf ctlMain.XtraTabControl1.SelectedTabPage.Text.ToUpper = "VACANCIES" And (ChangeInCandidate = True Or ChangeInClient = True) Then
                    If ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0) IsNot sctl Then ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0).Dispose()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Clear()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Add(sctl)
                    SetControl(sctl)
                    If ChangeInCandidate Then ChangeInCandidate = False
                    If ChangeInClient Then ChangeInClient = False

                ElseIf ctlMain.XtraTabControl1.SelectedTabPage.Text.ToUpper = "SIMPLY MAIL" And clcancont Then
                    If ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0) IsNot sctl Then ctlMain.XtraTabControl1.SelectedTabPage.Controls.Item(0).Dispose()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Clear()
                    ctlMain.XtraTabControl1.SelectedTabPage.Controls.Add(sctl)
                    SetControl(sctl)
                    If clcancont Then clcancont = False

                End If

                Exit Function
            End If

            ' sctl is sized to gpMain's display area before it is added; SetControl then docks it
            ' to fill the page.
            sctl.Bounds = gpMain.DisplayRectangle

            page = New XtraTabPage
            page.Text = TitleBarText
            page.Image = TitleImage
            ctlMain.XtraTabControl1.TabPages.Add(page)
            ctlMain.XtraTabControl1.SelectedTabPage = page
            ' Layout is suspended on the page and on its parent tab control while sctl is added
            ' and docked, then resumed with a forced pass so the page is arranged once.
            page.Parent.SuspendLayout()
            page.SuspendLayout()
            Application.DoEvents()
            page.Controls.Add(sctl)
            SetControl(sctl)
            page.ResumeLayout(True)
            page.Parent.ResumeLayout(True)

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Docks the control to fill its parent and brings it to the front; a control that already
    ''' fills is left untouched, including its z-order.
    ''' </summary>
    Private Sub SetControl(ByVal ctl As control)
        If ctl.Dock <> DockStyle.Fill Then
            ctl.Dock = DockStyle.Fill
            ctl.BringToFront()
        End If

    End Sub

    Private Sub tbcmdCandidate_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbcmdCandidate.ItemClick
        ' Each click builds a new list screen; if its tab is open, the new instance is used only
        ' when a change flag triggers a refresh.
        ShowControl(New FrmCandidateList, "Candidates", imgTabTitle.Images(1))

    End Sub

    Private Sub tbcmdCompany_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbcmdCompany.ItemClick
        ShowControl(New frmClientMain, "Clients", imgTabTitle.Images(0))
    End Sub

    Private Sub tbcmdRequiement_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbcmdRequiement.ItemClick
        ShowControl(New FrmPositionList, "Vacancies", imgTabTitle.Images(3))
    End Sub

    ''' <summary>
    ''' Unless blnRegister is True, 100 or more CANDIDATE rows block the import with message A161.
    ''' The chosen file is rejected with A164 at 276480 bytes or more, with A205 for an extension
    ''' other than .doc or .docx, and with A206 for a full path longer than 255 characters.
    ''' Otherwise frmExtractResume runs in a modal dialog while Mainfrm is disabled.
    ''' </summary>
    Private Sub miImportResume_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miImportResume.ItemClick
        Try
            If Not blnRegister Then

                If MyCon.ExecuteScalar("select count(*) from CANDIDATE") >= 100 Then

                    MyCon.InformationMessage(Message("A161"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Exit Sub

                End If

            End If

            QueryString = 0
            Dim oFileBrowser As New OpenFileDialog
            Dim FI As System.IO.FileInfo
            oFileBrowser.Filter = "Word Document(*.doc,*.docx)|*.doc;*.docx"
            If oFileBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
                FI = New System.IO.FileInfo(oFileBrowser.FileName)
                If FI.Length >= 276480 Then
                    MyCon.InformationMessage(Message("A164"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    oFileBrowser.Dispose()
                    Exit Sub
                End If

                ' The dialog filter only guides the choice, so the extension is checked again;
                ' upper-casing lets .DOCX and .docx both pass.
                If Not System.IO.Path.GetExtension(oFileBrowser.FileName).ToUpper = ".DOC" And Not System.IO.Path.GetExtension(oFileBrowser.FileName).ToUpper = ".DOCX" Then
                    MyCon.InformationMessage(Message("A205"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    oFileBrowser.Dispose()
                    Exit Sub
                End If

                If oFileBrowser.FileName.Length > 255 Then
                    MyCon.InformationMessage(Message("A206"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    oFileBrowser.Dispose()
                    Exit Sub
                End If


                ' The Finally block re-enables Mainfrm even when an exception cuts the import
                ' short.
                Mainfrm.Enabled = False

                Dim fname As String
                fname = oFileBrowser.FileName
                oFileBrowser.Dispose()

                Dim frm As New FrmDialogForm
                Dim ctl As frmExtractResume
                ctl = New frmExtractResume(fname, 0)
                frm.MainPnl.Controls.Add(ctl)
                frm.Text = "Import Resume"
                ' The dialog is made 5 pixels wider and taller than the control, which is then
                ' docked to fill it.
                frm.Width = ctl.Width + 5
                frm.Height = ctl.Height + 5
                ctl.Dock = DockStyle.Fill
                frm.ShowDialog(Mainfrm)
                Mainfrm.Enabled = True
                ctl.Dispose()
                frm.Dispose()

                ' When ChangeInResume is True, ShowControl's Candidates branch replaces an open
                ' candidate list with this new one.
                If ChangeInResume Then
                    ShowControl(New FrmCandidateList, "Candidates", imgTabTitle.Images(1))
                End If

            Else
                oFileBrowser.Dispose()

            End If

        Catch ex As Exception

            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)

        Finally
            Mainfrm.Enabled = True

        End Try
    End Sub

    Private Sub tbcmdInvoice_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbcmdInvoice.ItemClick
        ShowControl(New FrmInvoiceList, "Invoice", imgTabTitle.Images(4))
    End Sub

    Private Sub miPref_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miPref.ItemClick
        Dim frmpre As New frmPref
        frmpre.ShowDialog()
        frmpre.Dispose()

    End Sub

    Private Sub tbcmdSimplyMail_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbcmdSimplyMail.ItemClick
        Try
            Dim frmSendMail As New frmSendMail("main", "")
            ' clcancont must be True when ShowControl runs, so that an open Simply Mail tab takes
            ' the new control instead of keeping the old one.
            clcancont = True
            ShowControl(frmSendMail, "Simply Mail", imgTabTitle.Images(5))
        Catch ex As Exception
        End Try
    End Sub


    Private Sub tbcmdContacts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbcmdContacts.ItemClick

        Dim frm As New frmEmailAddressBook("View")
        ShowControl(frm, "Contacts", imgTabTitle.Images(2))
        ' The buttons are hidden after ShowControl; when an existing Contacts tab is kept, frm is
        ' never displayed and hiding them has no visible effect.
        frm.cmdOK.Visible = False
        frm.cmdCancel.Visible = False

    End Sub

    ''' <summary>
    ''' Runs only when blnRegister is False. TrialPosition is 1 if at least 100 CANDIDATE rows or at
    ''' least 10 CLIENT rows have dflag=1, and 3 otherwise. For example, 120 candidates and 4
    ''' clients give 1, while 50 and 4 give 3. The value is passed to frmLicense together with 2.
    ''' </summary>
    Private Sub miActivation_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miActivation.ItemClick
        If Not blnRegister Then
            Dim blnDec As Boolean
            blnDec = If((MyCon.ExecuteScalar("select count(*) from CANDIDATE where dflag=1") >= 100) Or (MyCon.ExecuteScalar("select count(*) from CLIENT where dflag=1") >= 10), True, False)
            Dim TrialPosition As Short
            If blnDec Then
                TrialPosition = 1
            Else
                TrialPosition = 3
            End If

            Dim frm As New frmLicense(TrialPosition, 2)
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Nine menu items share this handler. The item's Tag picks the master-entry type and the tab
    ''' icon, and its upper-cased Caption becomes the control Name, so ShowControl keeps one tab per
    ''' master list. A Tag outside the listed codes leaves CloseImg as Nothing and gives a tab with
    ''' no icon.
    ''' </summary>
    Private Sub miQualification_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miSkills.ItemClick, miQualification.ItemClick, miInstitute.ItemClick, miMajorSub.ItemClick, miIndustryType.ItemClick, miState.ItemClick, miCity.ItemClick, miCountry.ItemClick, miPositionLevel.ItemClick

        Dim frmmaster As New FrmMasterEntry(e.Item.Tag)
        frmmaster.Name = e.Item.Caption.ToUpper
        Dim CloseImg As System.Drawing.Image
        Select Case e.Item.Tag.ToString
            Case "DEGM"
                CloseImg = imgTabTitle.Images(6)
            Case "MJDM"
                CloseImg = imgTabTitle.Images(7)
            Case "INSI"
                CloseImg = imgTabTitle.Images(8)
            Case "INDU"
                CloseImg = imgTabTitle.Images(9)
            Case "STCT"
                CloseImg = imgTabTitle.Images(10)
            Case "STAT"
                CloseImg = imgTabTitle.Images(11)
            Case "COUN"
                CloseImg = imgTabTitle.Images(12)
            Case "POSL"
                CloseImg = imgTabTitle.Images(13)
            Case "SKIL"
                CloseImg = imgTabTitle.Images(14)
        End Select


        ShowControl(frmmaster, e.Item.Caption, CloseImg)
    End Sub

    Private Sub ERMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = ComTitle
        ' The skin from MainModule.CurrentSkin is applied to the default look and feel before
        ' optimizeMemory runs.
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(MainModule.CurrentSkin)
        optimizeMemory()

    End Sub

    ''' <summary>
    ''' Selects and makes visible the tab whose first child is named FRMREMINDER, ignoring case; if
    ''' no tab matches, nothing is created.
    ''' </summary>
    Private Sub tbcmdTask_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbcmdTask.ItemClick
        Dim i As Int16
        For i = 0 To ctlMain.XtraTabControl1.TabPages.Count - 1
            If ctlMain.XtraTabControl1.TabPages(i).Controls.Item(0).Name.ToString.ToUpper = "FRMREMINDER" Then
                ctlMain.XtraTabControl1.TabPages(i).PageVisible = True
                ctlMain.XtraTabControl1.TabPages(i).Show()
                ctlMain.XtraTabControl1.SelectedTabPage = ctlMain.XtraTabControl1.TabPages(i)


                Exit For
            End If
        Next

    End Sub

    Private Sub miAbout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miAbout.ItemClick
        Dim frmabt As New frmAbout
        frmabt.ShowDialog()
        frmabt.Dispose()
    End Sub

    Private Sub miHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miHelp.ItemClick
        Dim proc As System.Diagnostics.Process
        ' Every running process named HH, ignoring case, is ended first, so any help viewer
        ' already open is closed before ERHelp.chm is opened from ApplicationPath.
        For Each proc In System.Diagnostics.Process.GetProcesses
            If proc.ProcessName.ToUpper = "HH" Then
                proc.Kill()
            End If
        Next
        ShellOpen(ApplicationPath & "/ERHelp.chm")
    End Sub

    Private Sub ERMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The help handler is called with Nothing arguments; it reads neither sender nor e.
        If e.KeyCode = Keys.F1 Then
            miHelp_ItemClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub miBuyOnline_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miBuyOnline.ItemClick
        Try
            ShellOpen("http://www.shop.example/")
        Catch ex As Exception
            ' Any error while opening the page is shown with the full exception text.
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
