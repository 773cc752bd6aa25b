' Saves one page of the preferences form to the Firebird database, with the flag choosing the
' page: 0 for theme, date and currency, 1 for e-mail, 2 for remember-password, 5 for invoice taxes
' and 6 for report header. Each branch checks its inputs first. On the first failing check it
' shows a message and leaves, otherwise it writes through the shared connection MyCon.mConnection.
' Branch 0 also updates the shared values CurrentSkin, DateFormat, CurrencySymbol and
' CurrencyName, which the rest of the program reads. Any exception is shown to the user, and
' optimizeMemory runs on every exit, including the early Exit Sub returns.
Imports FirebirdSql.Data.FirebirdClient
Imports System.Math
Imports System.Window
Imports DevExpress.XtraTab
Partial Public Class frmPref
    Inherits DevExpress.XtraEditors.XtraForm

    '========================================================================================
    'PROCEDURE/FUNCTION NAME    : SaveChanges
    'DATE CREATED               : 2nd-Decmber-2006
    'DESCRIPTION                : Save changes based on passed activity flag in database.
    'PARAMETERS                 : short
    '-------------------------------------------------------------------------------------------
    'RETURNS                    : VOID
    '==========================================================================================
    Private Sub SaveChanges(ByVal flg As Int16)
        ' Holds the SQL text built for the e-mail and invoice inserts and for the report header
        ' update.
        Dim mStr As String

        ' The Finally block still runs when a validation branch leaves with Exit Sub, so
        ' optimizeMemory follows every call.
        Try

            ' The connection is opened only when it is Closed. Every command below is built on
            ' this same connection and needs it open.
            If MyCon.mConnection.State = ConnectionState.Closed Then MyCon.mConnection.Open()

            ' Only flags 0, 1, 2, 5 and 6 are handled. Any other value opens the connection, saves
            ' nothing and goes straight to the Finally block.
            Select Case flg
                Case 0  'FOR CONFIGURATION
                    Dim textCmd As FbCommand
                    ' Each lookup table uses the same pattern: clear every active_flag, then set
                    ' it on the row whose name matches the combo text. If the text matches no row,
                    ' no row is left active. These are separate statements with no transaction.
                    MyCon.ExecuteNonQuery("update currentskin set active_flag=0")
                    textCmd = New FbCommand("update currentskin set active_flag=1 where skinnm=@name", MyCon.mConnection)
                    textCmd.Parameters.Add("@name", FbDbType.VarChar).Value = cmbTheme.Text
                    textCmd.ExecuteNonQuery()
                    ' The chosen skin is applied at once through the DevExpress default look and
                    ' feel, so controls that follow the default change without a restart.
                    CurrentSkin = cmbTheme.Text
                    DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(CurrentSkin)
                    MyCon.ExecuteNonQuery("update DateMaster set active_flag=0")
                    textCmd = New FbCommand("update DateMaster set active_flag=1 where Dateformat=@name", MyCon.mConnection)
                    textCmd.Parameters.Add("@name", FbDbType.VarChar).Value = cmbDate.Text
                    textCmd.ExecuteNonQuery()
                    DateFormat = cmbDate.Text

                    MyCon.ExecuteNonQuery("update CurrencyMaster set active_flag=0")
                    textCmd = New FbCommand("update CurrencyMaster set active_flag=1 where CurrencyName=@name", MyCon.mConnection)
                    textCmd.Parameters.Add("@name", FbDbType.VarChar).Value = cmbCurrency.Text
                    textCmd.ExecuteNonQuery()
                    ' The symbol is read from the label on the form, not from CurrencyMaster. The
                    ' label must already show the symbol for the selected currency before saving.
                    CurrencySymbol = lblCursymbol.Text
                    CurrencyName = cmbCurrency.Text

                Case 2

                    ' Only user rows with active_flag=1 are changed. The checkbox maps to
                    ' remember=1 when ticked and 0 when not.
                    If chkRemPass.Checked = True Then
                        MyCon.ExecuteNonQuery("update usermaster set remember=1 where active_flag=1")
                    Else
                        MyCon.ExecuteNonQuery("update usermaster set remember=0 where active_flag=1")
                    End If

                Case 1

                    ' Checks run in a fixed order: sender name, address, password, then SMTP or
                    ' DNS server, POP3 server, and the two ports. The first empty field stops the
                    ' save. Name, address, password and POP3 also pass their box to
                    ' ShowEmailserver. The SMTP and port checks only set focus, and the DNS check
                    ' does neither.
                    If txtFromEmailName.Text.Trim = "" Then
                        MyCon.InformationMessage(Message("A63"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtFromEmailName.Focus()
                        ShowEmailserver(txtFromEmailName)
                        Exit Sub
                    End If

                    If txtFromEmailAdd.Text.Trim = "" Then
                        MyCon.InformationMessage(Message("A8"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtFromEmailAdd.Focus()
                        ShowEmailserver(txtFromEmailAdd)
                        Exit Sub
                    End If

                    If txtEmailPassword.Text.Trim = "" Then
                        MyCon.InformationMessage(Message("A64"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtEmailPassword.Focus()
                        ShowEmailserver(txtEmailPassword)
                        Exit Sub
                    End If
                    ' With smart host ticked, the SMTP server is required and the DNS server may
                    ' be empty. Without it, the DNS server is required and the SMTP server may be
                    ' empty.
                    If chkSmartHost.Checked Then
                        If txtSmtp.Text.Trim = "" Then
                            MyCon.InformationMessage(Message("A137"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            txtSmtp.Focus()
                            Exit Sub
                        End If
                    Else
                        If txtdnsServer.Text.Trim = "" Then
                            MyCon.InformationMessage(Message("A61"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                    End If

                    If txtPop3.Text.Trim = "" Then
                        MyCon.InformationMessage(Message("A62"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtPop3.Focus()
                        ShowEmailserver(txtPop3)
                        Exit Sub
                    End If

                    If txtSmtpPort.Text.Trim = "" Then
                        MyCon.InformationMessage(Message("A138"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtSmtpPort.Focus()
                        Exit Sub
                    End If
                    If txtPop3Port.Text.Trim = "" Then
                        MyCon.InformationMessage(Message("A139"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        txtPop3Port.Focus()
                        Exit Sub
                    End If

                    ' The delete and the insert share one transaction, so EmailSetting keeps at
                    ' most the single new row. If the insert fails, the rollback keeps the
                    ' previous row, and Throw passes the error to the outer Catch, which shows it.
                    Dim emailTx As FbTransaction = MyCon.mConnection.BeginTransaction()
                    Try
                        Dim delCmd As New FbCommand("Delete  from EmailSetting", MyCon.mConnection, emailTx)
                        delCmd.ExecuteNonQuery()
                        Dim smarthost As Int32
                        ' The checkbox becomes 1 or 0 for the USESMARTHOST column.
                        If chkSmartHost.Checked Then
                            smarthost = 1
                        ElseIf chkSmartHost.Checked = False Then
                            smarthost = 0
                        End If
                        ' Ports go into the SQL as numbers through Val on the ReplaceStr result.
                        ' Val reads only the leading digits, so "587" gives 587, "25x" gives 25,
                        ' and "abc" gives 0. The leave-on-server flag is written as the quoted
                        ' text '1' or '0'.
                        mStr = "Insert into EmailSetting(SMTPSERVER,POP3SERVER,USERID,EMAIL,PSW,POP3PORT,SMTPPORT,LEAVEONSERVER,DNSSERVER,USESMARTHOST,YOURNAME) " & _
                          " VALUES(@smtp,@pop3,@userid,@email,@psw," & Val(ReplaceStr(txtPop3Port.Text.Trim)) & "," & Val(ReplaceStr(txtSmtpPort.Text.Trim)) & ",'" & IIf(Chk_Leave.Checked = True, 1, 0) & "' " & _
                          " ,@dns," & smarthost & ",@yourname ) "
                        Dim emailCmd As New FbCommand(mStr, MyCon.mConnection, emailTx)
                        emailCmd.Parameters.Add("@smtp", FbDbType.VarChar).Value = txtSmtp.Text.Trim
                        emailCmd.Parameters.Add("@pop3", FbDbType.VarChar).Value = txtPop3.Text.Trim
                        emailCmd.Parameters.Add("@userid", FbDbType.VarChar).Value = txtFromEmailName.Text.Trim
                        emailCmd.Parameters.Add("@email", FbDbType.VarChar).Value = txtFromEmailAdd.Text.Trim
                        ' The password is stored in the form StringSecurity returns for
                        ' EncryptString. Code that reads the row back must reverse it with the
                        ' matching method.
                        emailCmd.Parameters.Add("@psw", FbDbType.VarChar).Value = StringSecurity(txtEmailPassword.Text.Trim, SecurityMethod.EncryptString)
                        emailCmd.Parameters.Add("@dns", FbDbType.VarChar).Value = txtdnsServer.Text.Trim
                        emailCmd.Parameters.Add("@yourname", FbDbType.VarChar).Value = txtyrname.Text.Trim
                        emailCmd.ExecuteNonQuery()
                        emailTx.Commit()
                    Catch
                        emailTx.Rollback()
                        Throw
                    End Try

                Case 5
                    ' Each tax option is checked only when its box is ticked, first for being
                    ' present and then for being numeric. A value left in an unticked box is not
                    ' checked and is still saved through Val, where an empty box gives 0.
                    If chkSalesTax.Checked = True Then
                        If txtSalesTax.Text.Trim = "" Then
                            ' The sales-tax message adds the chosen label text to message A104, so
                            ' the user sees which tax name is missing.
                            MyCon.InformationMessage(Message("A104") & cmbLabel.Text & ".", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            txtSalesTax.Focus()
                            ShowInvoice(txtSalesTax)
                            Exit Sub
                        End If
                        If Not IsNumeric(txtSalesTax.Text.Trim) Then
                            MyCon.InformationMessage(Message("A143"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            txtSalesTax.Focus()
                            ShowInvoice(txtSalesTax)
                            Exit Sub
                        End If
                    End If

                    If chkServicecharge.Checked = True Then
                        If txtServiceCharge.Text.Trim = "" Then
                            MyCon.InformationMessage(Message("A104") & "service charge.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            txtServiceCharge.Focus()
                            ShowInvoice(txtServiceCharge)
                            Exit Sub
                        End If
                        If Not IsNumeric(txtServiceCharge.Text.Trim) Then
                            MyCon.InformationMessage(Message("A143"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            txtServiceCharge.Focus()
                            ShowInvoice(txtServiceCharge)
                            Exit Sub
                        End If
                    End If

                    If chkEduCess.Checked = True Then
                        If txtEduCess.Text.Trim = "" Then
                            MyCon.InformationMessage(Message("A104") & "education cess.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            txtEduCess.Focus()
                            ShowInvoice(txtEduCess)
                            Exit Sub
                        End If
                        If Not IsNumeric(txtEduCess.Text.Trim) Then
                            MyCon.InformationMessage(Message("A143"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            txtEduCess.Focus()
                            ShowInvoice(txtEduCess)
                            Exit Sub
                        End If
                    End If
                    ' The delete and the insert run as separate statements with no transaction.
                    ' invoicesettings is treated as a one-row table that is fully replaced on each
                    ' save.
                    MyCon.ExecuteNonQuery("Delete  from invoicesettings")

                    ' Ticked boxes become 1 or 0. Amounts go in through Val, which always uses a
                    ' point as the decimal mark: "12.5" gives 12.5, and "12,5" gives 12 because
                    ' Val stops at the comma.
                    mStr = "Insert into invoicesettings(ISSALESTAX,ISSERVICECHARGES,ISEDUCESS,SALESTAXVALUE,SERVICECHARGEVALUE,EDUCESSVALUE,SALESTAXLABEL) " & _
                       " VALUES(" & IIf(chkSalesTax.Checked = True, 1, 0) & "," & IIf(chkServicecharge.Checked = True, 1, 0) & "," & IIf(chkEduCess.Checked = True, 1, 0) & "," & Val(txtSalesTax.Text.Trim) & "," & Val(txtServiceCharge.Text.Trim) & "," & Val(txtEduCess.Text) & ",@label) "
                    Dim labelCmd As New FbCommand(mStr, MyCon.mConnection)
                    labelCmd.Parameters.Add("@label", FbDbType.VarChar).Value = cmbLabel.Text
                    labelCmd.ExecuteNonQuery()

                Case 6  'Save Report header

                    ' Heading-1 is required for every header choice, although only choice 2 writes
                    ' the titles.
                    If txtTitle1.Text.Trim = "" Then
                        MyCon.InformationMessage(Message("A104") & "heading-1.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        ShowReport(txtTitle1)
                        Exit Sub
                    End If
                    Dim oCmd As FbCommand
                    ' The radio index picks the update. 0 sets only the flag. 1 also stores the
                    ' picFix image as bytes. 2 stores the picCustom image and both titles. No
                    ' WHERE clause is used, so every reportheader row is overwritten.
                    Select Case rdHeader.SelectedIndex
                        Case Is = 0
                            mStr = "update reportheader set flag=0"
                            oCmd = New FbCommand(mStr, MyCon.mConnection)
                        Case Is = 1
                            mStr = "update reportheader set flag=1,imgfix=@blob_field"
                            oCmd = New FbCommand(mStr, MyCon.mConnection)
                            oCmd.Parameters.Add("@blob_field", FbDbType.Binary).Value = ImageToByteArray(picFix.Image)
                        Case Is = 2
                            mStr = "update reportheader set flag=2,imgcustom=@blob_field,title1=@title1,title2=@title2"
                            oCmd = New FbCommand(mStr, MyCon.mConnection)
                            oCmd.Parameters.Add("@blob_field", FbDbType.Binary).Value = ImageToByteArray(picCustom.Image)
                            oCmd.Parameters.Add("@title1", FbDbType.VarChar).Value = txtTitle1.Text.Trim
                            oCmd.Parameters.Add("@title2", FbDbType.VarChar).Value = txtTitle2.Text.Trim
                    End Select
                    ' Runs whichever command the radio index built.
                    oCmd.ExecuteNonQuery()
            End Select

        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace, not only the
            ' message. An exception rethrown from the e-mail rollback also ends here.
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        Finally
            ' Runs after success, after an early validation exit and after an error alike.
            Call optimizeMemory()
        End Try

    End Sub

    ''' <summary>
    ''' The handler has no body, so editing picFix triggers nothing here. The image is read only
    ''' when choice 1 of the report header is saved.
    ''' </summary>
    Private Sub picFix_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFix.EditValueChanged

    End Sub
End Class
