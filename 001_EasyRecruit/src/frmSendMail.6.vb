' Part of a mail-management user control: it deletes mail from the deleted-items grid, rebinds the
' inbox and outbox grids from the account's Mail.xml, updates the inbox unread count, and loads
' account settings from the EmailSetting table. The Mail.xml path is built from emailUid, which
' SetConfigureation fills, so configuration has to be loaded before any folder handler can find
' the file. The deleted-items handler edits the shared ds1 data set and writes it back to
' Mail.xml, while the outbox handler binds a local data set of its own. Each handler shows errors
' in a message box, and several call optimizeMemory afterwards.
Imports System.IO

Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl
    ''--Set Mail Configuration variables--


    Private Sub viewDeletedItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles viewDeletedItems.KeyDown
        ' Holds the comma-separated attachment path list of the row currently being removed.
        Dim strAttach As String
        ' Nothing happens unless a row has focus and at least one row is selected.
        If viewDeletedItems.FocusedRowHandle < 0 Then
            Exit Sub
        Else
            If viewDeletedItems.GetSelectedRows.Length <= 0 Then
                Exit Sub
            End If
        End If

        Try

            Dim row As Integer
            Dim arr() As Integer
            Dim i As Integer

            ' Runs when the Delete flag was set by another caller or when the Delete key is
            ' pressed; both paths reset the flag afterwards.
            If Delete Or e.KeyCode = Keys.Delete Then
                row = viewDeletedItems.FocusedRowHandle
                Dim mailFile As New FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                arr = viewDeletedItems.GetSelectedRows()
                ' Handles are sorted ascending because rows are removed one at a time and each
                ' removal shifts later rows up by one.
                Array.Sort(arr)
                ' Nothing is deleted unless the account's Mail.xml exists and the user confirms.
                If mailFile.Exists Then
                    If MyCon.InformationMessage(Message("A76"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        For i = 0 To arr.Length - 1
                            If i = 0 Then
                                strAttach = viewDeletedItems.GetRowCellValue(Val(arr(i)), viewDeletedItems.Columns("Path")).ToString
                            ElseIf (i <> 0 And Val(arr(i)) <> Nothing) Then
                                ' Later handles are offset by how many rows are already gone:
                                ' selecting rows 2, 5 and 7 deletes row 2, then row 4 (5-1), then
                                ' row 5 (7-2).
                                strAttach = viewDeletedItems.GetRowCellValue(Val(arr(i) - i), viewDeletedItems.Columns("Path")).ToString
                            ElseIf Val(arr(i)) = Nothing And i <> 0 Then
                                strAttach = viewDeletedItems.GetRowCellValue(Val(arr(i)), viewDeletedItems.Columns("Path")).ToString
                            End If

                            ' A row with a blank Path has no attachment files to remove.
                            If strAttach.Trim <> "" Then
                                Dim spAttach() As String
                                Dim j As Integer
                                Dim st As String
                                spAttach = Split(strAttach, ",")
                                For j = 0 To spAttach.Length - 1
                                    st = spAttach(j).ToString
                                    If Trim(Replace(st.Trim, ",", "")) <> "" Then
                                        Dim fileAttch As New FileInfo(st)
                                        Try
                                            ' Attributes are reset to Normal first so read-only
                                            ' files can be deleted; any failure on one file is
                                            ' swallowed so the remaining files and rows are still
                                            ' processed.
                                            File.SetAttributes(st, FileAttributes.Normal)
                                            Application.DoEvents()
                                            fileAttch.Delete()
                                        Catch ex As Exception
                                        End Try
                                    End If
                                Next
                            End If
                            ' Removes the grid row using the same offset rule used to read its
                            ' path.
                            If i = 0 Then
                                viewDeletedItems.DeleteRow(arr(i))
                            ElseIf i <> 0 And Val(arr(i)) <> Nothing Then
                                viewDeletedItems.DeleteRow(arr(i) - i)
                            ElseIf Val(arr(i)) = Nothing And i <> 0 Then
                                viewDeletedItems.DeleteRow(arr(i))
                            End If
                        Next

                        ' Mail.xml is deleted and rewritten from ds1, so the file reflects the
                        ' rows left after deletion.
                        If mailFile.Exists Then mailFile.Delete()
                        ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
                        viewDeletedItems.RefreshData()
                        ' Rebinds the deleted-items view from the rewritten data.
                        cmdDeletedItems_Click(Nothing, Nothing)
                        Delete = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' On error the Delete flag is still cleared so a later key press is not treated as a
            ' pending delete.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Delete = False
        End Try
    End Sub



    Private Sub cmdAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdInbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Points at the same per-account Mail.xml used by every folder handler.
        Dim mailFile As New FileInfo(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
        Try
            If mailFile.Exists Then
                ''Call the inbox (0) folder
                ds1 = InboxCrateTable(ds1)
                ''Bind that folder where file name"Mail.xml
                gridInbox.DataSource = Nothing
                ' DataSource is cleared before rebinding so the grid picks up the rebuilt Inbox
                ' table.
                gridInbox.DataSource = ds1.Tables("Inbox")
                ' Columns 0 and 1 get image editors for the read/unread and attachment indicators,
                ' so these positions must stay in this order in the Inbox table.
                viewInbox.Columns(0).ColumnEdit = rptReadUnread
                viewInbox.Columns(1).ColumnEdit = rptAttachment
                InboxVisibility()
                viewInbox.RefreshData()
            End If
            ' The inbox tab is selected and the inbox click logic runs even when Mail.xml does not
            ' exist.
            xtratabMailManagement.SelectedTabPageIndex = 2
            viewInbox_Click(Nothing, Nothing)

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Counts unread mail and writes it into the inbox navigation caption and the total-mail label.
    ''' </summary>
    Private Sub InboxMailsStatus()
        Dim unreadCount As Integer = 0
        For i As Integer = 0 To viewInbox.RowCount - 1
            ' A Flag value of "0" marks an unread message.
            If viewInbox.GetRowCellValue(i, "Flag") = "0" Then
                unreadCount = unreadCount + 1
            End If
        Next
        ' With any rows the caption shows the unread count in bold, even when it is zero; for 5
        ' rows with 2 flagged "0" it reads "Inbox(2)". An empty inbox shows a plain "Inbox" in the
        ' regular font.
        If viewInbox.RowCount > 0 Then
            navBarItem1.Caption = ""
            navBarItem1.Caption = "Inbox" & "(" & Val(unreadCount) & ")"
            navBarItem1.Appearance.Font = BoldNavFont
        Else
            navBarItem1.Caption = "Inbox"
            navBarItem1.Appearance.Font = RegularNavFont
        End If
        lblTotalMailCoutn.Text = "Total Mails: " & viewInbox.RowCount.ToString
    End Sub

    ''' <summary>
    ''' Shared fonts are created once and reused, so repeated status updates do not allocate a new
    ''' Font each time.
    ''' </summary>
    Private Shared ReadOnly BoldNavFont As New System.Drawing.Font(DevExpress.Utils.AppearanceObject.DefaultFont, FontStyle.Bold)
    Private Shared ReadOnly RegularNavFont As New System.Drawing.Font(DevExpress.Utils.AppearanceObject.DefaultFont, FontStyle.Regular)

    Private Sub cmbOutbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim mailFile As New FileInfo(Application.StartupPath & "\Data\" & emailUid & "\Mail.xml")
            If mailFile.Exists Then
                ' The outbox uses a local data set, separate from the ds1 that backs the inbox and
                ' deleted items.
                Dim ds As New DataSet
                grdSent.DataSource = Nothing
                ''Create table
                ds = OutboxCrateTable(ds)
                grdSent.DataSource = ds.Tables("Outbox")
                ' Columns are generated from the table before the AttachFlag editor is assigned,
                ' so that column must exist in the Outbox table.
                viewSent.PopulateColumns(ds.Tables("Outbox"))
                viewSent.Columns("AttachFlag").ColumnEdit = rptOutboxImage
                viewSent.Columns("AttachFlag").ColumnEdit = rptOutboxImage
                viewSent.BestFitColumns()
                viewSent.RefreshData()
                OutboxVisibility()
            End If
            ' The outbox tab is selected whether or not Mail.xml exists.
            xtratabMailManagement.SelectedTabPageIndex = 3
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Loads account settings one field at a time from EmailSetting. Each query runs twice, once to
    ''' check for a blank value and once to take it. The first blank field shows message A11, sets
    ''' flg to True and exits, so fields after it keep their earlier values.
    ''' </summary>
    Private Sub SetConfigureation()
        Try
            ' Both server fields are cleared first so a value from a previous load cannot survive
            ' when the host mode changes.
            DNSSERVER = ""
            smtpServ = ""

            Dim result As String = ""

            result = "Select EMAIL from EmailSetting"
            If "" & MyCon.ExecuteScalar(result) = "" Then
                MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                flg = True : Exit Sub
            End If
            emailUid = ""
            ' emailUid names the per-account data folder used to locate Mail.xml.
            emailUid = "" & MyCon.ExecuteScalar(result)

            result = "Select YOURNAME from EmailSetting"
            If "" & MyCon.ExecuteScalar(result) = "" Then
                MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                flg = True : Exit Sub
            End If
            emailusername = "" & MyCon.ExecuteScalar(result)

            result = ""

            result = "Select PSW from EmailSetting"
            If "" & MyCon.ExecuteScalar(result) = "" Then
                MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                flg = True : Exit Sub
            End If
            passoword = ""
            ' The stored password is decrypted before use.
            passoword = MainModule.StringSecurity("" & MyCon.ExecuteScalar(result), MainModule.SecurityMethod.DecryptString)

            result = ""

            result = "Select USESMARTHOST from EmailSetting"
            If "" & MyCon.ExecuteScalar(result) = "" Then
                MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                flg = True : Exit Sub
            End If
            ' A USESMARTHOST of 1 requires SMTPSERVER and 0 requires DNSSERVER; any other number
            ' requires neither and leaves both servers blank.
            UseSmarthost = Val(MyCon.ExecuteScalar(result))

            If UseSmarthost = 1 Then
                result = ""
                result = "Select SMTPSERVER from EmailSetting"
                If "" & MyCon.ExecuteScalar(result) = "" Then
                    MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    flg = True : Exit Sub
                End If
                smtpServ = ""
                smtpServ = "" & MyCon.ExecuteScalar(result)
            ElseIf UseSmarthost = 0 Then
                result = ""
                result = "Select DNSSERVER from EmailSetting"
                If "" & MyCon.ExecuteScalar(result) = "" Then
                    MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    flg = True : Exit Sub
                End If
                DNSSERVER = ""
                DNSSERVER = "" & MyCon.ExecuteScalar(result)
            End If

            result = ""

            result = "Select POP3SERVER from EmailSetting"
            If "" & MyCon.ExecuteScalar(result) = "" Then
                MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                flg = True : Exit Sub
            End If
            Pop3Server = ""
            Pop3Server = "" & MyCon.ExecuteScalar(result)

            result = ""

            result = "Select SMTPPORT from EmailSetting"
            If "" & MyCon.ExecuteScalar(result) = "" Then
                MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                flg = True : Exit Sub
            End If
            ' Port values are kept as strings exactly as read.
            SMTPPORT = ""
            SMTPPORT = "" & MyCon.ExecuteScalar(result)

            result = ""

            result = "Select POP3PORT from EmailSetting"
            If "" & MyCon.ExecuteScalar(result) = "" Then
                MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                flg = True : Exit Sub
            End If
            POP3PORT = ""
            POP3PORT = "" & MyCon.ExecuteScalar(result)

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            ' Any exception also sets flg, so callers see the same failure signal as a missing
            ' setting.
            flg = True
        Finally
            optimizeMemory()
        End Try
    End Sub
End Class
