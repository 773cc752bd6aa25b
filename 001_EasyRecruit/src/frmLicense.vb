' Runs a licensing dialog where the user can keep using a trial, activate with a registration key,
' or mail a registration request. The two-argument constructor stores the start and open modes and
' writes the trial status into a label. Load uses that label text and the modes to pick the
' default choice and decide whether Continue is enabled. Continue then shows the activation panel
' or the request panel, or closes with OK. Activation checks the typed key against one built from
' the email and machine ID and saves it; submission mails the entered details and hardware IDs
' over SMTP.
Imports System.Text.RegularExpressions
Imports System.IO
Imports LumiSoft.Net.SMTP.Client
Imports LumiSoft.Net.Mime

Public Class frmLicense

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Startmode chooses the Load-time checks (1–4) and openmode the layout; both must be stored
    ''' before InitializeComponent so Load, which runs later, can read them.
    ''' </summary>
    Public Sub New(ByVal Startmode As Short, ByVal openmode As Short)
        MyBase.New()

        Me.Startmode = Startmode
        Me.openmode = openmode

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' leftDays is read only after IsTrialPeriodExpired has been called. The expired sentence
        ' set below is compared verbatim in Load and SelectedIndexChanged, so all four copies must
        ' stay identical.
        If Not IsTrialPeriodExpired() = True Then
            lblexpired.Text = "This trial period will expire in " & leftDays & " days"
        Else
            lblexpired.Text = "Your trial period has expired. Please register for licensed version."
        End If
        ' Mode 2 relabels Exit as Cancel and moves the two option labels, presumably because the
        ' third option is removed in Load.
        If openmode = 2 Then
            cmdExit.Text = "Cancel"
            lblIwant.Top = 260
            lblIhave.Top = 165
        End If

        Me.Text = ComTitle
        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Member Variable Declaration Area"

    Dim Startmode As Short
    Dim openmode As Short
    Dim strTempkey As String

#End Region


#Region "User Defined Method Declaration Area"

#End Region


#Region "Form Event Declaration Area"

    Private Sub frmLicense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only openmode 1 keeps the third option (index 2, continue trial) and selects it.
        ' Otherwise that item is removed, index 1 (request) is selected, and the trial label is
        ' hidden.
        If openmode = 1 Then
            rdSelection.SelectedIndex = 2
        Else
            rdSelection.SelectedIndex = 1
            rdSelection.Properties.Items.RemoveAt(2)
            lblexpired.Visible = False
        End If
        ' Setting SelectedIndex above can already raise SelectedIndexChanged, which sets
        ' cmdContinue from the label text. The cases here can then override it.
        Select Case Startmode
            Case 1
                'if trial is not initialized
                If lblexpired.Text = "Your trial period has expired. Please register for licensed version." Then
                    cmdContinue.Enabled = False
                Else
                    ' In start mode 1 with time left, the days-left text is replaced by a fixed
                    ' message. After that the expired-text comparisons no longer match.
                    lblexpired.Text = Message("A161")
                End If
            Case 2
            Case 3
                If lblexpired.Text = "Your trial period has expired. Please register for licensed version." Then
                    cmdContinue.Enabled = False
                End If
            Case 4
                MsgBox("Licensing Information correpted")
        End Select
        ' Both input panels stay disabled until Continue enables one, so their buttons can't be
        ' used early.
        pnlActivate.Enabled = False
        pnlSubmit.Enabled = False
        optimizeMemory()
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        ' Index 0 opens activation, 1 opens the request form, and 2 (continue trial) ends the
        ' dialog with OK.
        Select Case rdSelection.SelectedIndex
            Case 0
                pnlActivate.Visible = True
                pnlSubmit.Visible = False
                pnlTrial.Visible = False
                pnlActivate.Enabled = True
                pnlSubmit.Enabled = False
                ' The panel gets focus first so the email box inside it can take focus.
                pnlActivate.Focus()
                txtEmailAct.Focus()
            Case 1
                pnlActivate.Visible = False
                pnlSubmit.Visible = True
                pnlTrial.Visible = False
                pnlActivate.Enabled = False
                pnlSubmit.Enabled = True
                txtfirstname.Focus()
            Case 2
                Me.DialogResult = Windows.Forms.DialogResult.OK
        End Select
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub rdSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSelection.SelectedIndexChanged
        ' The trial option stays blocked while the label shows the expired text; the other options
        ' always re-enable Continue.
        If rdSelection.SelectedIndex = 2 Then
            If lblexpired.Text = "Your trial period has expired. Please register for licensed version." Then
                cmdContinue.Enabled = False
            Else
                cmdContinue.Enabled = True
            End If
        Else
            cmdContinue.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both Back buttons hide the two input panels and show the option panel again.
    ''' </summary>
    Private Sub cmdBackFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackFill.Click
        pnlActivate.Visible = False
        pnlSubmit.Visible = False
        pnlTrial.Visible = True
    End Sub

    Private Sub cmdBackAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackAct.Click
        pnlActivate.Visible = False
        pnlSubmit.Visible = False
        pnlTrial.Visible = True
    End Sub

    Private Sub cmdActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate.Click
        Try
            ' The order is email present, email format, key present. Each failure shows a message,
            ' focuses the field, and stops.
            If txtEmailAct.Text.Trim = "" Then
                MyCon.InformationMessage(Message("A8"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                txtEmailAct.Focus()
                Exit Sub
            Else
                If Not Regex.Match(Trim(txtEmailAct.Text), "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$").Success Then
                    MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    txtEmailAct.Focus()
                    Exit Sub
                End If
            End If
            If txtRegKey.Text.Trim = "" Then
                MyCon.InformationMessage(Message("A163"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                txtRegKey.Focus()
                Exit Sub
            End If
            ' GetID is called before strProcMBID is read. The expected key is built from the raw
            ' email text (not trimmed), strProcMBID, and a number derived from that ID.
            GetID()
            strTempkey = GenerateKey(txtEmailAct.Text, strProcMBID, GenerateNo(GetNumbersfromID(strProcMBID)))
            ' This is an exact, case-sensitive string compare with the untrimmed key box.
            If strTempkey = txtRegKey.Text Then
                strRegkey = strTempkey
                strRegTo = txtEmailAct.Text
                blnRegister = True
                ' Doubling single quotes keeps the typed values inside the SQL string literals.
                ' Every row with active_flag=1 gets the email and key.
                MyCon.ExecuteNonQuery("update usermaster set email='" & Replace(txtEmailAct.Text, "'", "''") & "',registrationkey='" & Replace(txtRegKey.Text, "'", "''") & "' where active_flag=1")
                MyCon.InformationMessage(Message("A158"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.DialogResult = DialogResult.OK
            Else
                txtRegKey.Focus()
                txtRegKey.SelectAll()
                MyCon.InformationMessage(Message("A159"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            End If
        Catch ex As Exception
            ' Any error in validation, key generation, or the update is shown as the full
            ' exception text and leaves the dialog open.
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' After a successful send the button reads Close, and pressing it again ends the whole
        ' application with End.
        If cmdSubmit.Text = "Close" Then End
        ' Fields are checked in on-screen order: first name, last name, receipt number, email. The
        ' first one that fails gets focus.
        If txtfirstname.Text.Trim = "" Then
            MyCon.InformationMessage(Message("A2"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtfirstname.Focus()
            Exit Sub
        End If
        If txtlastname.Text.Trim = "" Then
            MyCon.InformationMessage(Message("A6"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtlastname.Focus()
            Exit Sub
        End If
        If txtReceiptno.Text.Trim = "" Then
            MyCon.InformationMessage(Message("A13"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtReceiptno.Focus()
            Exit Sub
        End If
        If txtemailFill.Text.Trim = "" Then
            MyCon.InformationMessage(Message("A8"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtemailFill.Focus()
            Exit Sub
        Else
            If Not Regex.Match(Trim(txtemailFill.Text), "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$").Success Then
                MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                txtemailFill.Focus()
                Exit Sub
            End If
        End If

        ' The wait dialog is hidden on both the normal and the exception path below, so it can't
        ' stay open.
        MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Sending request", "Wait")
        Try
            Dim toaddress() As String = New String(0) {}
            Dim bccAddress() As String = New String(0) {}

            toaddress(0) = "registration@vendor.example"
            bccAddress(0) = "copy@vendor.example"
            Dim fromaddress As String = "sender@vendor.example"
            Dim strhost As String = "mail.vendor.example"

            ' The message is multipart/mixed with one quoted-printable text/plain part. The header
            ' lists the To and Bcc recipients.
            Dim m As New Mime()
            m.MainEntity.From = New AddressList()
            m.MainEntity.From.Add(New MailboxAddress(fromaddress))
            m.MainEntity.To = New AddressList()
            m.MainEntity.To.Add(New MailboxAddress(toaddress(0)))

            m.MainEntity.Bcc = New AddressList()
            m.MainEntity.Bcc.Add(New MailboxAddress(bccAddress(0)))

            m.MainEntity.Subject = "Product Registration Information [ EasyRecruit Personal ]"
            m.MainEntity.ContentType = MediaType_enum.Multipart_mixed
            Dim body As MimeEntity = m.MainEntity.ChildEntities.Add()
            body.ContentType = MediaType_enum.Text_plain
            body.ContentTransferEncoding = ContentTransferEncoding_enum.QuotedPrintable
            ' Each field goes on its own CRLF-terminated line. The motherboard and processor IDs
            ' are appended so the recipient can issue a key for this machine.
            Dim telbody As String = "First Name: " & txtfirstname.Text
            telbody += ControlChars.Cr & ControlChars.Lf + "Last Name: " & txtlastname.Text
            telbody += ControlChars.Cr & ControlChars.Lf + "Invoice No.: " & txtReceiptno.Text
            telbody += ControlChars.Cr & ControlChars.Lf + "Email Address: " & txtemailFill.Text


            telbody += ControlChars.Cr & ControlChars.Lf + "MotherboardID: " & strMBId
            telbody += ControlChars.Cr & ControlChars.Lf + "ProcessorID: " & strProcessorID
            body.DataText = telbody
            Dim smtpC As New SMTP_Client()
            ' The If operator returns the RegistrationSmtpHost app setting, or the fixed host when
            ' that setting is Nothing.
            smtpC.SmartHost = If(System.Configuration.ConfigurationManager.AppSettings("RegistrationSmtpHost"), "203.0.113.10")
            smtpC.UseSmartHost = True
            smtpC.Port = 25
            smtpC.Username = "sender@vendor.example"
            smtpC.Password = "YOUR_SMTP_PASSWORD"
            ' Two deliveries are made, one to the To list and one to the Bcc list, each from a
            ' fresh stream of the same bytes. Because And does not short-circuit, both sends run,
            ' and success needs both to return True.
            If smtpC.Send(toaddress, fromaddress, New MemoryStream(m.ToByteData())) And smtpC.Send(bccAddress, fromaddress, New MemoryStream(m.ToByteData())) Then
                cmdSubmit.Text = "Close"
                MyCon.InformationMessage(Message("A215") & ControlChars.Cr + ControlChars.Lf & Message("A216"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Else
                MyCon.InformationMessage(Message("A217"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            End If
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
        Catch e1 As Exception
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
            ' Any exception, including a failed connection, gives this generic connectivity
            ' message, and the button text stays unchanged.
            MyCon.InformationMessage("Submission information cannot be reached. Please check the internet connection and try again", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    Private Sub chkRead_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRead.CheckedChanged
        ' Submit is enabled only while the agreement box is checked.
        If chkRead.Checked = True Then
            cmdSubmit.Enabled = True
        Else
            cmdSubmit.Enabled = False
        End If
    End Sub

    Private Sub HyperLinkEdit1_OpenLink(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles HyperLinkEdit1.OpenLink
        ' The license text is opened from the application's startup folder only if the file exists
        ' there.
        If File.Exists(Application.StartupPath & "\license.txt") Then
            ShellOpen(Application.StartupPath & "\license.txt")
        Else
            MyCon.InformationMessage(Message("A158"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End If
    End Sub


    Private Sub txtemailFill_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtemailFill.EditValueChanged

    End Sub

#End Region


End Class
