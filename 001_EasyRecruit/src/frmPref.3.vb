' Fills the preferences form from the database when it opens and handles the form's user,
' email-server, invoice, report, backup and restore settings. The Load handler reads several
' queries into one DataSet, reaching each result through its own table name, and pushes the first
' row of each into controls. The Show methods switch which settings panel is visible and move tree
' focus, and tree focus changes are routed to the tree's click handler. Backup and restore lock
' the tree and the test-connection button while they run and unlock them in Finally. A successful
' restore ends the application.
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.IO

Partial Public Class frmPref
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Event"
    ''' <summary>
    ''' Every load step runs inside one Try, so the first failing query or conversion skips all
    ''' later steps and shows the full exception text. The DataSet is disposed in Finally either
    ''' way.
    ''' </summary>
    Private Sub frmPref_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()
        Dim dsData As DataSet = New DataSet
        Me.picTran.Visible = False

        Try
            ' The user-name check ignores case. The administrator sees the stored password in
            ' clear text, decrypted from the active usermaster row, and cannot use the
            ' change-password link or the remember box. Other users see the in-memory strPwd
            ' masked.
            If strUser.ToLower <> "administrator" Then
                Me.txtPwd.Properties.PasswordChar = "*"
                Me.txtPwd.Text = strPwd
            Else
                Me.txtPwd.Properties.PasswordChar = ""
                Me.LinkLabel1.Visible = False
                Me.chkRemPass.Enabled = False
                Me.txtPwd.Text = StringSecurity(MyCon.ExecuteScalar("Select pwd From usermaster Where active_flag=1"), SecurityMethod.DecryptString)
            End If
            Me.txtUserNm.Text = strUser

            'dateformat
            Me.cmbDate.Properties.Items.Clear()
            ' Each query result is read back through the table name passed here ("Date",
            ' "Currency", and so on), so one DataSet serves every section.
            MyCon.FillDataset(dsData, "Select Dateformat from DateMaster", "Date")
            Dim i As Integer
            For i = 0 To dsData.Tables("Date").Rows.Count - 1
                cmbDate.Properties.Items.Add(dsData.Tables("Date").Rows(i).Item(0))
            Next

            'Currency
            Me.cmbCurrency.Properties.Items.Clear()
            MyCon.FillDataset(dsData, "Select CurrencyName from CurrencyMaster", "Currency")
            Dim j As Integer
            For j = 0 To dsData.Tables("Currency").Rows.Count - 1
                cmbCurrency.Properties.Items.Add(dsData.Tables("Currency").Rows(j).Item(0))
            Next

            Dim k As Integer
            Me.cmbTheme.Properties.Items.Clear()

            ' Only skins whose selected flag is 1 are offered in the theme list.
            MyCon.FillDataset(dsData, "Select skinnm from currentskin where selected=1", "currentskin")
            For k = 0 To dsData.Tables("currentskin").Rows.Count - 1
                Me.cmbTheme.Properties.Items.Add(dsData.Tables("currentskin").Rows(k).Item(0))
            Next

            ' The shown values come from the global settings, not from the lists just loaded.
            Me.cmbTheme.Text = CurrentSkin
            Me.cmbCurrency.Text = CurrencyName
            Me.cmbDate.Text = DateFormat
            ' The integer i is reused here for the active user's remember flag. Zero unchecks the
            ' box and any other value checks it.
            i = MyCon.ExecuteScalar("Select remember From usermaster Where active_flag=1")
            If i = 0 Then
                Me.chkRemPass.Checked = False
            Else
                Me.chkRemPass.Checked = True
            End If

            ' Only the first EmailSetting row is used. With no rows, the email controls keep
            ' whatever text they already had.
            MyCon.FillDataset(dsData, "Select * From EmailSetting", "EmailSetting")
            If dsData.Tables("EmailSetting").Rows.Count > 0 Then
                ' Concatenating with "" turns a DBNull column into an empty string, so a null
                ' field gives an empty box instead of a conversion error.
                Me.txtyrname.Text = "" & dsData.Tables("EmailSetting").Rows(0).Item("YOURNAME")

                '**** Server Setttings
                Me.txtSmtp.Text = "" & dsData.Tables("EmailSetting").Rows(0).Item("SMTPSERVER")
                Me.txtPop3.Text = "" & dsData.Tables("EmailSetting").Rows(0).Item("POP3SERVER")

                Me.txtFromEmailName.Text = "" & dsData.Tables("EmailSetting").Rows(0).Item("USERID")
                Me.txtFromEmailAdd.Text = "" & dsData.Tables("EmailSetting").Rows(0).Item("EMAIL")
                ' The stored mail password is decrypted through StringSecurity before it is shown.
                Me.txtEmailPassword.Text = StringSecurity("" & dsData.Tables("EmailSetting").Rows(0).Item("PSW"), SecurityMethod.DecryptString)
                Me.txtdnsServer.Text = "" & dsData.Tables("EmailSetting").Rows(0).Item("DNSSERVER")

                Me.txtSmtpPort.Text = "" & dsData.Tables("EmailSetting").Rows(0).Item("SMTPPORT")
                Me.txtPop3Port.Text = "" & dsData.Tables("EmailSetting").Rows(0).Item("POP3PORT")
                ' The default-port box is checked only when POP3 is exactly 110 and SMTP is
                ' exactly 25 after trimming. For example, POP3 995 with SMTP 25 leaves it
                ' unchecked. Checking it fires chkDefaultPort_CheckStateChanged, which writes back
                ' the same 25 and 110.
                If Me.txtPop3Port.Text.Trim = "110" And Me.txtSmtpPort.Text.Trim = "25" Then
                    Me.chkDefaultPort.Checked = True
                Else
                    Me.chkDefaultPort.Checked = False
                End If
                ' A value of 1 checks the box and 0 unchecks it; any other value leaves the box
                ' unchanged. A change fires chkSmartHost_CheckStateChanged, which enables either
                ' the SMTP box or the DNS box.
                If dsData.Tables("EmailSetting").Rows(0).Item("USESMARTHOST") = 1 Then
                    Me.chkSmartHost.Checked = True
                ElseIf dsData.Tables("EmailSetting").Rows(0).Item("USESMARTHOST") = 0 Then
                    Me.chkSmartHost.Checked = False
                End If

                ' "leaveonserver".ToUpper gives the column name LEAVEONSERVER. Any value other
                ' than 1 unchecks the box.
                If dsData.Tables("EmailSetting").Rows(0).Item("leaveonserver".ToUpper) = 1 Then
                    Me.Chk_Leave.Checked = True
                Else
                    Me.Chk_Leave.Checked = False
                End If
            End If

            MyCon.FillDataset(dsData, "Select * From invoicesettings", "invoicesettings")
            If dsData.Tables("invoicesettings").Rows.Count > 0 Then
                ' Each invoice flag treats zero as off and any other value as on.
                If dsData.Tables("invoicesettings").Rows(0).Item("ISSALESTAX") = 0 Then
                    Me.chkSalesTax.Checked = False
                Else
                    Me.chkSalesTax.Checked = True
                End If

                If dsData.Tables("invoicesettings").Rows(0).Item("ISSERVICECHARGES") = 0 Then
                    Me.chkServicecharge.Checked = False
                Else
                    Me.chkServicecharge.Checked = True
                End If

                If dsData.Tables("invoicesettings").Rows(0).Item("ISEDUCESS") = 0 Then
                    Me.chkEduCess.Checked = False
                Else
                    Me.chkEduCess.Checked = True
                End If

                ' These values are assigned straight from the columns, without the "" prefix used
                ' for the email fields.
                Me.txtSalesTax.Text = dsData.Tables("invoicesettings").Rows(0).Item("SALESTAXVALUE")
                Me.txtServiceCharge.Text = dsData.Tables("invoicesettings").Rows(0).Item("SERVICECHARGEVALUE")
                Me.txtEduCess.Text = dsData.Tables("invoicesettings").Rows(0).Item("EDUCESSVALUE")
                Me.cmbLabel.Text = dsData.Tables("invoicesettings").Rows(0).Item("SALESTAXLABEL")
            End If

            MyCon.FillDataset(dsData, "Select * From reportheader", "report")
            If dsData.Tables("report").Rows.Count > 0 Then
                ' The stored FLAG number is used directly as the radio group's selected index.
                Me.rdHeader.SelectedIndex = dsData.Tables("report").Rows(0).Item("FLAG")

                'Fix Image
                Dim arrIcon() As Byte
                Dim ms As MemoryStream
                ' Each image column is read as a byte array. An empty array clears the picture,
                ' and otherwise the bytes are decoded into an image. The stream is left open
                ' because Image.FromStream needs its stream for the life of the image.
                arrIcon = dsData.Tables("report").Rows(0).Item("IMGFIX")
                ms = New MemoryStream(arrIcon)
                If arrIcon.Length = 0 Then
                    Me.picFix.Image = Nothing
                Else
                    Me.picFix.Image = Image.FromStream(ms)
                End If

                'Custom Image
                arrIcon = dsData.Tables("report").Rows(0).Item("IMGCUSTOM")
                ' A separate stream is made for the custom image, and the same empty-array rule
                ' applies.
                ms = New MemoryStream(arrIcon)
                If arrIcon.Length = 0 Then
                    Me.picCustom.Image = Nothing
                Else
                    Me.picCustom.Image = Image.FromStream(ms)
                End If


                Me.txtTitle1.Text = dsData.Tables("report").Rows(0).Item("TITLE1")
                Me.txtTitle2.Text = dsData.Tables("report").Rows(0).Item("TITLE2")


            End If

            ' The tax handlers are called directly with Nothing as sender and arguments, so they
            ' must not depend on either parameter. The calls bring their dependent controls in
            ' line with the check states just loaded.
            Me.chkSalesTax_CheckedChanged(Nothing, Nothing)
            Me.chkServicecharge_CheckedChanged(Nothing, Nothing)
            Me.chkEduCess_CheckedChanged(Nothing, Nothing)
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            dsData.Dispose()
            optimizeMemory()

        End Try

        ' picTranR is hidden after the Try block, whatever the load outcome. picTran was hidden
        ' before the block.
        Me.picTranR.Visible = False
    End Sub
    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged
        ' Single quotes in the currency name are doubled so the name stays inside the SQL string
        ' literal. For example, A'B is sent as A''B.
        Me.lblCursymbol.Text = MyCon.ExecuteScalar("Select CurrencySymbol from CurrencyMaster where CurrencyName = '" & Replace(Me.cmbCurrency.Text, "'", "''") & "'")
        ' A stored symbol of "U" is shown as the euro sign.
        If Me.lblCursymbol.Text = "U" Then Me.lblCursymbol.Text = "€"
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The login form is built with True and switched into change-password mode. Its main panel
        ' and hyperlink are hidden, its change panel is shown, and all three password boxes are
        ' emptied.
        Dim frmLogin As ERLogin = New ERLogin(True)
        With frmLogin
            .pnlChangePwd.Visible = True
            .pnlMain.Visible = False
            .HyperLinkEdit1.Visible = False

            .txtNewPass.Text = ""
            .txtoldPwd.Text = ""
            .txtoldPwd.Focus()
            .txtRePass.Text = ""
            .Text = "Change Password"
            .txtoldPwd.Focus()
            .cmdOK.Text = "Change"
        End With

        ' On OK the password box is refreshed from the global strPwd. On any other result it keeps
        ' its old text.
        If frmLogin.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtPwd.Text = strPwd
        End If
    End Sub
    ''' <summary>
    ''' The header title and icon come from the node focused before SetFocusedNode runs. The method
    ''' then focuses the node at visible index 1, which can raise FocusedNodeChanged, and selects
    ''' the given box's text so it can be retyped.
    ''' </summary>
    Private Sub ShowEmailserver(ByRef textbox As TextEdit)

        Me.lbltitle.Text = Me.TreeList1.FocusedNode.GetValue(0).ToString
        Me.PictureEdit1.Image = Me.ImageCollection1.Images(Me.TreeList1.FocusedNode.SelectImageIndex)

        Me.pnlGeneral.Visible = False
        Me.pnlUser.Visible = False
        Me.pnlRestore.Visible = False
        Me.pnlBackup.Visible = False
        Me.pnlServer.Visible = True
        Me.cmdTest.Visible = True
        Me.pnlInvoice.Visible = False
        Me.pnlReport.Visible = False

        TreeList1.SetFocusedNode(TreeList1.GetNodeByVisibleIndex(1))
        textbox.Focus()
        textbox.SelectAll()
    End Sub
    ''' <summary>
    ''' This works like ShowEmailserver, but shows the invoice panel, hides the test button and
    ''' focuses the node at visible index 5.
    ''' </summary>
    Private Sub ShowInvoice(ByRef textbox As TextEdit)
        Me.lbltitle.Text = Me.TreeList1.FocusedNode.GetValue(0).ToString
        Me.PictureEdit1.Image = Me.ImageCollection1.Images(Me.TreeList1.FocusedNode.SelectImageIndex)

        Me.pnlBackup.Visible = False
        Me.pnlGeneral.Visible = False
        Me.pnlUser.Visible = False
        Me.pnlServer.Visible = False
        Me.pnlRestore.Visible = False
        Me.pnlInvoice.Visible = True

        Me.cmdTest.Visible = False

        Me.pnlReport.Visible = False
        TreeList1.SetFocusedNode(TreeList1.GetNodeByVisibleIndex(5))
        textbox.Focus()
        textbox.SelectAll()

    End Sub
    ''' <summary>
    ''' This works like ShowInvoice, but shows the report panel and focuses the node at visible
    ''' index 6.
    ''' </summary>
    Private Sub ShowReport(ByRef textbox As TextEdit)
        Me.lbltitle.Text = Me.TreeList1.FocusedNode.GetValue(0).ToString
        Me.PictureEdit1.Image = Me.ImageCollection1.Images(Me.TreeList1.FocusedNode.SelectImageIndex)

        Me.pnlBackup.Visible = False
        Me.pnlGeneral.Visible = False
        Me.pnlUser.Visible = False
        Me.pnlServer.Visible = False
        Me.pnlRestore.Visible = False
        Me.cmdTest.Visible = False

        Me.pnlInvoice.Visible = False
        Me.pnlReport.Visible = True

        TreeList1.SetFocusedNode(TreeList1.GetNodeByVisibleIndex(6))
        textbox.Focus()
        textbox.SelectAll()

    End Sub
    ''' <summary>
    ''' Every focus change, including those made by the Show methods, is handled by TreeList1_Click,
    ''' so keyboard and code navigation switch panels the same way a click does.
    ''' </summary>
    Private Sub TreeList1_FocusedNodeChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles TreeList1.FocusedNodeChanged
        TreeList1_Click(sender, e)
    End Sub

#Region "Backup Restore"
    ''' <summary>
    ''' Checks run in this order: the name is not empty, the name has no forbidden characters, the
    ''' location is not empty, and no .ber file of that name exists. Each failure shows a message,
    ''' focuses the field and leaves before any backup work.
    ''' </summary>
    Private Sub cmdBackup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        If Me.txtBackupNm.Text.Trim = "" Then 'null
            MyCon.InformationMessage(Message("A12"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtBackupNm.Focus()
            Exit Sub
        End If
        ' Checkstring is given the characters that Windows file names cannot contain, and a True
        ' result rejects the name.
        If Checkstring(Me.txtBackupNm.Text.Trim, "/\:*?<>|""") Then
            MyCon.InformationMessage("\/:*?<>|"" " & Message("A125"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtBackupNm.Focus()
            Me.txtBackupNm.SelectAll()
            Exit Sub
        End If
        If Trim(Me.txtBackupLoc.Text) = "" Then
            MyCon.InformationMessage(Message("A128"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtBackupLoc.Focus()
            Exit Sub
        End If

        Dim strTemp As String = Me.txtBackupLoc.Text
        ' Mid with the length as start reads the last character, so a backslash is added only when
        ' one is missing. For example, "D:\Bak\" and "D:\Bak" both lead to D:\Bak\wk1.ber for the
        ' name wk1.
        If Mid(strTemp, strTemp.Length, 1) = "\" Then
            If File.Exists(strTemp & Me.txtBackupNm.Text.Trim & ".ber") = True Then
                MyCon.InformationMessage(Message("A129"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.txtBackupNm.Focus()
                Me.txtBackupNm.SelectAll()
                Exit Sub
            End If
        Else
            If File.Exists(strTemp & "\" & Me.txtBackupNm.Text.Trim & ".ber") = True Then
                MyCon.InformationMessage(Message("A129"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.txtBackupNm.Focus()
                Me.txtBackupNm.SelectAll()
                Exit Sub
            End If
        End If

        Try
            Me.cmdTestCon.Enabled = False
            Me.TreeList1.Enabled = False
            Me.picTran.BringToFront()
            Me.picTran.Update()

            Dim objB As BackupRestore = New BackupRestore
            ' The application's Data folder is backed up to the trimmed location under the trimmed
            ' name. The result chooses between the success and failure messages.
            If objB.backup(ApplicationPath & "\Data", Me.txtBackupLoc.Text.Trim, Me.txtBackupNm.Text.Trim) = True Then
                Me.picTran.Visible = False
                MyCon.InformationMessage(Message("A126"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                objB = Nothing
            Else
                Me.picTran.Visible = False
                MyCon.InformationMessage(Message("A130"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                objB = Nothing
                Exit Sub
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Exit Sub
        Finally
            Me.picTran.Visible = False
            Me.TreeList1.Enabled = True
            Me.cmdTestCon.Enabled = True
            If MyCon.mConnection.State = ConnectionState.Closed Then
                MyCon.mConnection.Open()
            End If
        End Try
    End Sub
    Private Sub txtBackupLoc_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtBackupLoc.ButtonClick
        ' The location changes only when the dialog returns OK. The dialog is disposed either way.
        Dim fd As New FolderBrowserDialog
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtBackupLoc.Text = fd.SelectedPath
        End If
        fd.Dispose()
        optimizeMemory()
    End Sub
    Private Sub txtRestore_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtRestore.ButtonClick
        Dim fd As New OpenFileDialog
        ' The filter limits the selection to .ber backup files.
        fd.Filter = "Easy Recruit BackUp (*.ber)|*.ber"
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtRestore.Text = fd.FileName
        End If
        fd.Dispose()
        optimizeMemory()
    End Sub
    Private Sub cmdRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        ' Restore needs a non-empty path to a file that exists before BackupRestore is called.
        If Trim(Me.txtRestore.Text) = "" Then
            MyCon.InformationMessage(Message("A128"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtRestore.Focus()
            Exit Sub
        End If
        If File.Exists(Me.txtRestore.Text) = False Then
            MyCon.InformationMessage(Message("A132"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtRestore.Focus()
            Exit Sub
        End If
        Dim objB As BackupRestore = New BackupRestore
        Try
            Me.cmdTestCon.Enabled = False
            Me.TreeList1.Enabled = False
            Me.picTranR.BringToFront()
            Me.picTranR.Update()
            ' DoEvents lets pending messages, such as repaints, run before the blocking restore
            ' starts.
            Application.DoEvents()

            ' On success the user is told and the application exits. A False result shows no
            ' message and only unlocks the UI in Finally.
            If objB.Restore(Me.txtRestore.Text, ApplicationPath & "\Data") Then
                Me.picTranR.Visible = False
                MyCon.InformationMessage(Message("A127"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Application.DoEvents()
                optimizeMemory()
                Application.Exit()
                ' Under Mono the main window's modal loop outlives Application.Exit; End ends the process.
                End
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            Me.picTranR.Visible = False
            Me.TreeList1.Enabled = True
            Me.cmdTestCon.Enabled = True
        End Try
    End Sub
#End Region

#End Region
#Region "ControlEvent"
    ''' <summary>
    ''' Checking smart host enables the SMTP box and disables the DNS box, and unchecking does the
    ''' reverse. This handler never leaves both boxes enabled.
    ''' </summary>
    Private Sub chkSmartHost_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSmartHost.CheckStateChanged

        If Me.chkSmartHost.Checked = True Then
            Me.txtdnsServer.Enabled = False
            Me.txtSmtp.Enabled = True
        ElseIf Me.chkSmartHost.Checked = False Then
            Me.txtSmtp.Enabled = False
            Me.txtdnsServer.Enabled = True
        End If
    End Sub
    Private Sub chkDefaultPort_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefaultPort.CheckStateChanged
        ' Checking writes 25 and 110, which are implicitly converted to text. Unchecking clears
        ' both port boxes.
        If Me.chkDefaultPort.Checked = True Then
            Me.txtSmtpPort.Text = 25
            Me.txtPop3Port.Text = 110
        ElseIf Me.chkDefaultPort.Checked = False Then
            Me.txtSmtpPort.Text = ""
            Me.txtPop3Port.Text = ""
        End If
    End Sub
#End Region
End Class
