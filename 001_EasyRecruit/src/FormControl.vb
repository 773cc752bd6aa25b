' Hosts a tabbed workspace whose reminder view is loaded into XtraTabPage1 when the form loads,
' alongside status-bar text showing today's date and MainModule.strUser. Closing a tab, from its
' close button or the popup menu, only hides a page whose first control is named FRMREMINDER,
' while any other page is removed and disposed; ShowReminder brings the hidden reminder page back.
' Selecting a tab can rebuild the Contacts, Clients, Candidates or Vacancies view through
' Mainfrm.ShowControl when the shared change flags call for it. Selecting a tab also resets mail
' to "a" when no tab titled SIMPLY MAIL is open.
Imports DevExpress.XtraTab.ViewInfo

Public Class FormControl

    ''' <summary>
    ''' Holds the FrmReminder created by LoadReminder; each call replaces it with a new instance.
    ''' </summary>
    Public ctl As FrmReminder
    ''' <summary>
    ''' Set by SelectedPageChanged, and True only when some tab's text is SIMPLY MAIL.
    ''' </summary>
    Dim find As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Docks the given control to fill the form and brings it to the front, so it covers the
    ''' designer's controls.
    ''' </summary>
    Public Sub New(ByRef ctl As Control, ByVal TitlabarText As String, Optional ByRef TitleImage As Image = Nothing)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Controls.Add(ctl)
        ctl.Dock = DockStyle.Fill
        ctl.BringToFront()
    
    End Sub

    ''' <summary>
    ''' Compares each control's upper-cased name with ctlName as given, so ctlName must already be
    ''' upper case, e.g. "FRMREMINDER"; returns Nothing when nothing matches.
    ''' </summary>
    Private Function GetControl(ByVal ctlName As String) As Control
        Dim c As Control
        Dim retval As Boolean
        For Each c In Me.Controls
            If c.Name.ToUpper.ToString = ctlName Then
                retval = True
                Exit For
            End If
        Next
        ' After a loop that runs to the end, c still holds the last control, so it is cleared
        ' here.
        If retval = False Then
            c = Nothing
        End If
        Return c
    End Function
    ''' <summary>
    ''' Finds the reminder page by its first child control's name, so every tab page must hold at
    ''' least one control or Item(0) throws.
    ''' </summary>
    Sub ShowReminder()
        Dim i As Integer
        Dim isExist As Boolean = False
        Dim tabPage As DevExpress.XtraTab.XtraTabPage
        For i = 0 To XtraTabControl1.TabPages.Count - 1
            If XtraTabControl1.TabPages.Item(i).Controls.Item(0).Name.ToString.ToUpper = "FRMREMINDER" Then
                tabPage = XtraTabControl1.TabPages.Item(i)
                isExist = True
                Exit For
            End If
        Next

        ' Closing only hid this page, so it is made visible again before being selected.
        If isExist = True Then
            tabPage.PageVisible = True
            tabPage.Show()
            XtraTabControl1.SelectedTabPage = tabPage
        End If
    End Sub
    ''' <summary>
    ''' Any failure is shown in a message box instead of being passed to the caller.
    ''' </summary>
    Sub LoadReminder()
        Try
            ctl = New FrmReminder
            XtraTabPage1.Controls.Add(ctl)
            ctl.Dock = DockStyle.Fill
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Acts on the selected page: the reminder page is only hidden so ShowReminder can restore it,
    ''' while any other page is removed and then disposed. optimizeMemory runs in Finally whether or
    ''' not the close succeeded.
    ''' </summary>
    Private Sub XtraTabControl1_CloseButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraTabControl1.CloseButtonClick
        Dim currentPage As DevExpress.XtraTab.XtraTabPage
        Try
            Application.DoEvents()
            If XtraTabControl1.SelectedTabPage Is Nothing Then Exit Sub
            If XtraTabControl1.SelectedTabPage.Controls.Item(0).Name.ToString.ToUpper = "FRMREMINDER" Then
                currentPage = XtraTabControl1.SelectedTabPage
                currentPage.Hide()
                currentPage.PageVisible = False
            Else
                currentPage = XtraTabControl1.SelectedTabPage
                currentPage.Hide()
                XtraTabControl1.TabPages.Remove(currentPage)
                currentPage.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            optimizeMemory()
        End Try
    End Sub
    Private Sub Fill_StatusBar()
        statusDate.Caption = Format(Date.Today, "dddd, MMMM dd, yyyy")
        Me.statusUserName.Caption = MainModule.strUser
    End Sub

    Private Sub FormControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()
        LoadReminder()
        Fill_StatusBar()
    End Sub
  
    ''' <summary>
    ''' For example, selecting CLIENTS while ChangeInVacancy is True builds a new frmClientMain and
    ''' shows it under "Clients" with title image 0.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        Try
            If XtraTabControl1.SelectedTabPage Is Nothing Then Exit Sub
            If XtraTabControl1.SelectedTabPage.Text.ToUpper = "CONTACTS" And (ChangeInClient = True Or ChangeInCandidate = True) Then
                Dim ctl As New frmEmailAddressBook("View")
                Mainfrm.ShowControl(ctl, "Contacts", Mainfrm.imgTabTitle.Images(2))
                ' The contacts view opens in "View" mode, so its OK and Cancel buttons are hidden
                ' after it is shown.
                ctl.cmdOK.Visible = False
                ctl.cmdCancel.Visible = False
            ElseIf XtraTabControl1.SelectedTabPage.Text.ToUpper = "CLIENTS" And (ChangeInContacts = True Or ChangeInSchedule = True Or ChangeInVacancy = True) Then
                Dim ctl As New frmClientMain
                Mainfrm.ShowControl(ctl, "Clients", Mainfrm.imgTabTitle.Images(0))
            ElseIf XtraTabControl1.SelectedTabPage.Text.ToUpper = "CANDIDATES" And (ChangeInSchedule = True Or ChangeInResume = True) Then
                Dim ctl As New FrmCandidateList
                Mainfrm.ShowControl(ctl, "Candidates", Mainfrm.imgTabTitle.Images(1))
            ElseIf XtraTabControl1.SelectedTabPage.Text.ToUpper = "VACANCIES" And (ChangeInCandidate = True Or ChangeInClient = True) Then
                Dim ctl As New FrmPositionList
                Mainfrm.ShowControl(ctl, "Vacancies", Mainfrm.imgTabTitle.Images(3))
            End If
            Dim i As Int16
            find = False
            ' Every tab is checked with no early exit, and find stays True once any tab matches.
            For i = 0 To XtraTabControl1.TabPages.Count - 1
                If XtraTabControl1.TabPages.Item(i).Text.ToString.ToUpper = "SIMPLY MAIL" Then
                    find = True
                Else
                End If
            Next
            ' With no Simply Mail tab left, mail goes back to "a".
            If find = False Then mail = "a" 'reset
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub miCloseTab_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miCloseTab.ItemClick
        ' Reuses the close handler; it reads neither sender nor e, so passing Nothing is enough.
        XtraTabControl1_CloseButtonClick(Nothing, Nothing)
    End Sub

    Private Sub XtraTabControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XtraTabControl1.MouseUp
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The popup opens at the cursor only for right-clicks on a page header; any error
                ' here is ignored.
                Dim hitInfo As XtraTabHitInfo = XtraTabControl1.CalcHitInfo(New Point(e.X, e.Y))
                If hitInfo.HitTest.ToString = "PageHeader" Then
                    PopupMenu1.ShowPopup(MousePosition)
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub miCloseAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles miCloseAll.ItemClick
        ' Walks backwards so that removing a page does not shift the indexes still to be visited.
        ' Each page is selected first because the close logic works on SelectedTabPage.
        For i As Int16 = (XtraTabControl1.TabPages.Count - 1) To 0 Step -1
            XtraTabControl1.SelectedTabPage = XtraTabControl1.TabPages.Item(i)
            Dim currentPage As DevExpress.XtraTab.XtraTabPage
            Application.DoEvents()
            If XtraTabControl1.SelectedTabPage Is Nothing Then Exit Sub
            If XtraTabControl1.SelectedTabPage.Controls.Item(0).Name.ToString.ToUpper = "FRMREMINDER" Then
                currentPage = XtraTabControl1.SelectedTabPage
                currentPage.Hide()
                currentPage.PageVisible = False
            Else
                currentPage = XtraTabControl1.SelectedTabPage
                currentPage.Hide()
                XtraTabControl1.TabPages.Remove(currentPage)
                currentPage.Dispose()
            End If
        Next
        optimizeMemory()
    End Sub
End Class
