' Runs a preferences dialog in which a tree picks which settings panel is shown and the OK button
' writes every setting to the Firebird database through MyCon. TreeList1_Click switches panels by
' the focused node's caption. cmdOk_Click saves in a fixed order: theme, date format, currency,
' remember flag, email settings, invoice settings, then report header. Each validation failure
' leaves with Exit Sub, so the steps before it stay written. The two image helpers turn images
' into PNG bytes for the report header blob columns and back.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraCharts
Imports DevExpress.XtraTreeList.Columns
Imports FirebirdSql.Data.FirebirdClient
Imports System
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data

Partial Public Class frmPref
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Matches the focused node's first column text against fixed captions, so a node whose caption
    ''' matches no Case does nothing. The Email Server, Invoice and Report branches pass a text box
    ''' to ShowEmailserver, ShowInvoice or ShowReport and then focus a control.
    ''' </summary>
    Private Sub TreeList1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeList1.Click
        Select Case TreeList1.FocusedNode(0).ToString()
            Case "General"
                lbltitle.Text = TreeList1.FocusedNode(0).ToString()
                ' The header picture is the tree's SelectImageIndex entry from ImageCollection1,
                ' so it matches the icon of the selected node.
                PictureEdit1.Image = ImageCollection1.Images(TreeList1.FocusedNode.SelectImageIndex)
                ' Each inline branch sets every panel's Visible flag itself, so only one panel
                ' shows. A new panel has to be hidden in all four of these branches as well.
                pnlGeneral.Visible = True
                pnlUser.Visible = False
                pnlServer.Visible = False
                cmdTest.Visible = False
                pnlRestore.Visible = False
                pnlBackup.Visible = False
                pnlInvoice.Visible = False
                pnlReport.Visible = False
                cmbTheme.Focus()
            Case "Email Server"
                ShowEmailserver(txtSmtp)
                txtyrname.Focus()
            Case "User Details"
                lbltitle.Text = TreeList1.FocusedNode(0).ToString()
                PictureEdit1.Image = ImageCollection1.Images(TreeList1.FocusedNode.SelectImageIndex)
                pnlGeneral.Visible = False
                pnlUser.Visible = True
                pnlServer.Visible = False
                cmdTest.Visible = False
                pnlRestore.Visible = False
                pnlBackup.Visible = False
                pnlInvoice.Visible = False
                pnlReport.Visible = False
                txtUserNm.Focus()
            Case "Backup"
                lbltitle.Text = TreeList1.FocusedNode(0).ToString()
                PictureEdit1.Image = ImageCollection1.Images(TreeList1.FocusedNode.SelectImageIndex)
                pnlBackup.Visible = True
                pnlGeneral.Visible = False
                pnlUser.Visible = False
                pnlServer.Visible = False
                pnlRestore.Visible = False
                cmdTest.Visible = False
                pnlInvoice.Visible = False
                pnlReport.Visible = False
                txtBackupNm.Focus()
                ' Formats today's date and time, then swaps "/" and ":" for "-", so the suggested
                ' backup name has no slashes or colons. For example, a value like "dd/MM/yyyy
                ' hh:mm tt" becomes "dd-MM-yyyy hh-mm tt".
                Dim datval, timeval As String
                datval = Format(DateValue(Now), "dd/MM/yyyy")
                timeval = Format(TimeValue(Now), "hh:mm tt")
                txtBackupNm.Text = "Easy Recruit Backup " & Replace(datval, "/", "-", , , CompareMethod.Text) & " " & Replace(timeval, ":", "-", , , CompareMethod.Text)
            Case "Restore"
                lbltitle.Text = TreeList1.FocusedNode(0).ToString()
                PictureEdit1.Image = ImageCollection1.Images(TreeList1.FocusedNode.SelectImageIndex)
                pnlBackup.Visible = False
                pnlGeneral.Visible = False
                pnlUser.Visible = False
                pnlServer.Visible = False
                pnlRestore.Visible = True
                cmdTest.Visible = False
                pnlInvoice.Visible = False
                pnlReport.Visible = False
                txtRestore.Focus()
            Case "Invoice"
                ShowInvoice(txtSalesTax)
                chkSalesTax.Focus()
            Case "Report"
                ShowReport(txtTitle1)
                rdHeader.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Saves in stages, and only when all of them finish is the dialog result set to OK. A failed
    ''' check or an exception leaves the form open, with earlier stages already saved.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try
            Dim strSQL As String
            Dim Command As FbCommand

            ' The transaction and FbCommand objects below use mConnection directly, so it is
            ' opened here if it is closed.
            If MyCon.mConnection.State = ConnectionState.Closed Then
                MyCon.mConnection.Open()
            End If

            ' Clears every row's flag, then sets it on the row whose name matches the combo text,
            ' leaving one active row. If no row matches, none is active. Quotes are doubled so a
            ' name with an apostrophe stays a valid literal.
            MyCon.ExecuteNonQuery("update currentskin set active_flag=0")
            MyCon.ExecuteNonQuery("update currentskin set active_flag=1 where skinnm='" & Replace(cmbTheme.Text, "'", "''") & "'")
            ' The global values are updated right after the database so the running session uses
            ' the new skin, date format and currency without a reload.
            CurrentSkin = cmbTheme.Text
            UserLookAndFeel.Default.SetSkinStyle(CurrentSkin)

            MyCon.ExecuteNonQuery("update DateMaster set active_flag=0")
            MyCon.ExecuteNonQuery("update DateMaster set active_flag=1 where Dateformat='" & Replace(cmbDate.Text, "'", "''") & "'")
            DateFormat = cmbDate.Text

            MyCon.ExecuteNonQuery("update CurrencyMaster set active_flag=0")
            MyCon.ExecuteNonQuery("update CurrencyMaster set active_flag=1 where CurrencyName='" & Replace(cmbCurrency.Text, "'", "''") & "'")
            ' The symbol comes from the label on the form, not from the CurrencyMaster row.
            CurrencySymbol = lblCursymbol.Text
            CurrencyName = cmbCurrency.Text

            ' Only rows with active_flag=1 get the remember value.
            If chkRemPass.Checked = True Then
                MyCon.ExecuteNonQuery("update usermaster set remember=" & 1 & " where active_flag=1")
            Else
                MyCon.ExecuteNonQuery("update usermaster set remember=" & 0 & " where active_flag=1")
            End If

            ' These email checks run after the general settings are already written. Each one
            ' shows a message, focuses the field and exits without touching EmailSetting.
            If txtyrname.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A104") + " your name.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtyrname.Focus()
                ShowEmailserver(txtyrname)
                Exit Sub
            End If
            If txtFromEmailName.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A63"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtFromEmailName.Focus()
                ShowEmailserver(txtFromEmailName)
                Exit Sub
            End If
            If txtFromEmailAdd.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A8"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtFromEmailAdd.Focus()
                ShowEmailserver(txtFromEmailAdd)
                Exit Sub
            End If
            If txtEmailPassword.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A64"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtEmailPassword.Focus()
                ShowEmailserver(txtEmailPassword)
                Exit Sub
            End If
            ' With the smart host checked an SMTP server is required, and without it a DNS server
            ' is required. The DNS branch moves no focus.
            If (chkSmartHost.Checked = True) AndAlso txtSmtp.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A137"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtSmtp.Focus()
                Exit Sub
            ElseIf (chkSmartHost.Checked = False) AndAlso txtdnsServer.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A61"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            If txtPop3.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A62"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtPop3.Focus()
                ShowEmailserver(txtPop3)
                Exit Sub
            End If
            If txtSmtpPort.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A138"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtSmtpPort.Focus()
                Exit Sub
            End If
            If txtPop3Port.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A139"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtPop3Port.Focus()
                Exit Sub
            End If
            ' The delete and the insert share one transaction, so a failed insert rolls back and
            ' keeps the previous row. The rethrow reaches the outer Catch, which shows the error.
            Dim emailTx As FbTransaction = MyCon.mConnection.BeginTransaction()
            Try
                Dim delCommand As New FbCommand("Delete  from EmailSetting", MyCon.mConnection, emailTx)
                delCommand.ExecuteNonQuery()
                ' Either branch sets usesmart, so it is always 0 or 1 when it is inserted.
                Dim usesmart As Integer
                If chkSmartHost.Checked Then
                    usesmart = 1
                ElseIf chkSmartHost.Checked = False Then
                    usesmart = 0
                End If

                ' The password is encrypted first and its quotes escaped afterwards, so the stored value
                ' is the encryption of the typed text. Val reads leading digits only, so "25a" stores
                ' 25 and "abc" stores 0.
                strSQL = "Insert into EmailSetting(SMTPSERVER,POP3SERVER,USERID,EMAIL,PSW,POP3PORT,SMTPPORT,LEAVEONSERVER,DNSSERVER,USESMARTHOST,YOURNAME) " & _
                      " VALUES(" _
                      & "'" & ReplaceStr(txtSmtp.Text.Trim()) & "','" _
                      & ReplaceStr(txtPop3.Text.Trim()) & "','" _
                      & ReplaceStr(txtFromEmailName.Text.Trim()) & "','" _
                      & ReplaceStr(txtFromEmailAdd.Text.Trim()) & "','" _
                      & Replace(StringSecurity(txtEmailPassword.Text.Trim(), SecurityMethod.EncryptString), "'", "''") & "'," _
                      & Val(ReplaceStr(txtPop3Port.Text.Trim())) & "," _
                      & Val(ReplaceStr(txtSmtpPort.Text.Trim())) & ",'" _
                      & IIf(Chk_Leave.Checked = True, 1, 0) & "' ,'" _
                      & ReplaceStr(txtdnsServer.Text.Trim()) & "'," _
                      & usesmart & ",'" _
                      & ReplaceStr(txtyrname.Text.Trim()) & "' ) "

                Dim insCommand As New FbCommand(strSQL, MyCon.mConnection, emailTx)
                insCommand.ExecuteNonQuery()
                emailTx.Commit()
            Catch
                emailTx.Rollback()
                Throw
            End Try

            ' Invoice values are checked only after the email settings are committed. An invalid
            ' value stops here with the new email settings already saved.
            If chkSalesTax.Checked Then
                If txtSalesTax.Text.Trim = "" Then
                    MyCon.InformationMessage(Message("A104") + cmbLabel.Text + ".", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    txtSalesTax.Focus()
                    ShowInvoice(txtSalesTax)
                    Exit Sub
                ElseIf IsNumeric(txtSalesTax.Text.Trim) = False Then
                    MyCon.InformationMessage(Message("A143"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    txtSalesTax.Focus()
                    ShowInvoice(txtSalesTax)
                    Exit Sub
                End If
            End If
            If chkServicecharge.Checked Then
                If txtServiceCharge.Text.Trim = "" Then
                    MyCon.InformationMessage(Message("A104") + "service charge.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    txtServiceCharge.Focus()
                    ShowInvoice(txtServiceCharge)
                    Exit Sub
                ElseIf IsNumeric(txtServiceCharge.Text.Trim) = False Then
                    MyCon.InformationMessage(Message("A143"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    txtServiceCharge.Focus()
                    ShowInvoice(txtServiceCharge)
                    Exit Sub
                End If
            End If
            If chkEduCess.Checked Then
                If txtEduCess.Text.Trim = "" Then
                    MyCon.InformationMessage(Message("A104") + "education cess.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    txtEduCess.Focus()
                    ShowInvoice(txtEduCess)
                    Exit Sub
                ElseIf IsNumeric(txtEduCess.Text.Trim) = False Then
                    MyCon.InformationMessage(Message("A143"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    txtEduCess.Focus()
                    ShowInvoice(txtEduCess)
                    Exit Sub
                End If
            End If

            ' The delete and insert are separate statements with no transaction. Val reads a
            ' number with "." as the decimal point: "7.5" stores 7.5, and an empty or unchecked
            ' field stores Val of its text, 0 when empty.
            MyCon.ExecuteNonQuery("Delete  from invoicesettings")

            strSQL = "Insert into invoicesettings(ISSALESTAX,ISSERVICECHARGES,ISEDUCESS,SALESTAXVALUE,SERVICECHARGEVALUE,EDUCESSVALUE,SALESTAXLABEL) " & _
                  " VALUES(" _
                  & IIf(chkSalesTax.Checked = True, 1, 0) & "," _
                  & IIf(chkServicecharge.Checked = True, 1, 0) & "," _
                  & IIf(chkEduCess.Checked = True, 1, 0) & "," _
                  & Val(txtSalesTax.Text.Trim()) & "," _
                  & Val(txtServiceCharge.Text.Trim()) & "," _
                  & Val(txtEduCess.Text) & ",'" _
                  & Replace(cmbLabel.Text, "'", "''") & "') "

            MyCon.ExecuteNonQuery(strSQL)

            'condition for report
            If txtTitle1.Text.Trim() = "" Then
                MyCon.InformationMessage(Message("A104") + "heading-1", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                ShowReport(txtTitle1)
                Exit Sub
            End If

            ' Option 0 only sets the flag, option 1 stores the fixed picture, and option 2 stores
            ' the custom picture plus both titles. Each option updates every reportheader row.
            Select Case Me.rdHeader.SelectedIndex
                Case 0
                    strSQL = "update reportheader set flag=0"
                    Command = New FbCommand(strSQL, MyCon.mConnection)
                Case 1
                    ' The image goes in as a binary parameter, so no bytes are pasted into the SQL
                    ' text.
                    strSQL = "update reportheader set flag=1,imgfix=@blob_field"
                    Command = New FbCommand(strSQL, MyCon.mConnection)
                    Command.Parameters.Add("@blob_field", FbDbType.Binary).Value = ImageToByteArray(Me.picFix.Image)
                Case 2
                    strSQL = "update reportheader set flag=2,imgcustom=@blob_field,title1='" & ReplaceStr(txtTitle1.Text.Trim()) & "',title2='" & ReplaceStr(txtTitle2.Text.Trim()) & "'"
                    Command = New FbCommand(strSQL, MyCon.mConnection)
                    Command.Parameters.Add("@blob_field", FbDbType.Binary).Value = ImageToByteArray(Me.picCustom.Image)
            End Select
            Command.ExecuteNonQuery()
            ' Reached only when every stage has succeeded. Setting DialogResult on a modal form
            ' closes it with OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, for a database failure or
            ' a rethrown email transaction error.
            MyCon.InformationMessage(ex.ToString(), MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)

        Finally
            ' Finally runs on the early Exit Sub paths inside the Try as well, so optimizeMemory
            ' is called on every exit.
            optimizeMemory()
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing for a missing image and otherwise returns PNG bytes. PNG is lossless, so
    ''' ByteArrayToImage gives back the same pixels.
    ''' </summary>
    Public Function ImageToByteArray(ByVal Input As System.Drawing.Image) As Byte()

        If Input Is Nothing = True Then Return Nothing
        Dim MS As New MemoryStream
        Input.Save(MS, System.Drawing.Imaging.ImageFormat.Png)
        Return MS.ToArray

    End Function

    ''' <summary>
    ''' The stream stays open because a GDI+ image needs its source stream for as long as the image
    ''' lives. Disposing it here would break later use of the image. A Nothing array makes the
    ''' MemoryStream constructor throw.
    ''' </summary>
    Public Function ByteArrayToImage(ByVal Input() As Byte) As System.Drawing.Image
        Dim MS As New MemoryStream(Input)

        Return Bitmap.FromStream(MS)

    End Function

End Class
