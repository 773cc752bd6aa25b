' Handles the toolbar, navigation bar and grid layout of a mail management panel whose folders
' (outbox, inbox, sent items and deleted items) are tables in the shared dataset ds1. Each change
' goes through ds1 in the same order. Rows are copied into DeletedItems with ImportRow, deleted
' from their source table and committed with AcceptChanges. The whole dataset is then written back
' to Data\<emailUid>\Mail.xml under the application folder, and the folder's own click handler is
' called to refresh its grid. Tab indices pick the folder: 3 is the outbox, 4 the inbox, 5 sent
' items and 6 deleted items; sending runs SendOutboxMail with Mainfrm disabled, and each path
' shown re-enables it, exceptions included.
Imports DevExpress.XtraTab
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports System.Net.Mail
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTab.ViewInfo
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting.Export.Pdf
Imports DevExpress.XtraPrintingLinks
Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Toolbar Event and Function"

    ''' <summary>
    ''' Sends the outbox only when viewSent has rows; on an empty outbox the main form is re-enabled
    ''' and nothing is sent. Before sending, the outbox tab (3) and its navigation link (1) are
    ''' selected so the outbox grid is on screen while SendOutboxMail runs. Any exception re-enables
    ''' and activates Mainfrm and reports the message.
    ''' </summary>
    Private Sub BarEmailManager1_Email_SendReceive(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEmailManager1.Email_SendReceive, BarEmailManager3.Email_SendReceive
        Dim ds As New DataSet
        Dim dt As New DataTable("SentItem")
        Dim fil As New IO.FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
        Try
            Mainfrm.Enabled = False
            If Not Connected() Then
            End If
            If viewSent.RowCount <= 0 Then
                Mainfrm.Enabled = True
                Exit Sub
            End If
            Mainfrm.Enabled = False

            xtratabMailManagement.SelectedTabPageIndex = 3
            navBarControl1.Groups(0).SelectedLinkIndex = 1
            SendOutboxMail()
            Mainfrm.Enabled = True
        Catch ex As Exception
            Mainfrm.Enabled = True
            Mainfrm.Activate()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the selected outbox rows to DeletedItems and deletes their attachment files from disk.
    ''' It runs for any key when the Delete flag is already set, otherwise only for the Delete key,
    ''' and does nothing without a focused row and at least one selection. Attachment files go
    ''' first, then the dataset rows, then Mail.xml is rewritten and the outbox view is refreshed.
    ''' </summary>
    Private Sub viewSent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles viewSent.KeyDown
        Dim fil As IO.FileInfo
        Dim dv As DataView
        Dim curRow, EmailNoIndex As Integer
        Dim rows As Integer()
        If viewSent.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        If viewSent.GetSelectedRows.Length <= 0 Then
            Exit Sub
        End If
        Try
            If Delete Then

            Else
                If Not e.KeyCode = Keys.Delete Then Exit Sub
            End If

            fil = New IO.FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
            Dim attach() As String
            curRow = viewSent.FocusedRowHandle
            rows = viewSent.GetSelectedRows
            If rows Is Nothing Then Exit Sub
            For i As Integer = 0 To rows.Length - 1
                Dim Path As String

                ' The Path cell holds a comma-separated list of file paths; for example
                ' "a.pdf,b.doc," splits into a.pdf, b.doc and an empty entry, which the blank
                ' check below skips.
                Path = viewSent.GetRowCellValue(CInt(Val(rows(i))), viewSent.Columns("Path")).ToString
                If Not Path.Trim = "" Then
                    attach = Split(Path, ",")
                    For p As Integer = 0 To attach.Length - 1
                        Dim path1 As String = attach(p).ToString
                        If Not Trim(Replace(path1.Trim, ",", "")) = "" Then
                            Dim fileout As New IO.FileInfo(path1)
                            If fileout.Exists Then
                                Try
                                    ' Attributes are reset to Normal so a read-only file can still
                                    ' be deleted; a failure on one file is swallowed and the loop
                                    ' moves on to the next one.
                                    IO.File.SetAttributes(path1, IO.FileAttributes.Normal)
                                    Application.DoEvents()
                                    fileout.Delete()
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Next
                End If
            Next
            ' ds1 is cleared and its Outbox and DeletedItems tables prepared again before the
            ' lookups. If Find below returns Nothing for an EmailNo shown in the grid, the Delete
            ' call on it throws and the handler ends in the catch.
            ds1.Clear()
            ds1 = DeletedItemsCrateTable(ds1)
            ds1 = OutboxCrateTable(ds1)
            dv = New DataView(ds1.Tables("Outbox"))
            dv.Sort = "EmailNo"
            ' EmailNo becomes the primary key so Rows.Find can look rows up by it; duplicate
            ' EmailNo values make this assignment throw.
            ds1.Tables("Outbox").PrimaryKey = New DataColumn() {ds1.Tables("Outbox").Columns("EmailNo")}
            For row As Integer = 0 To rows.Length - 1
                ' Each row is imported before it is deleted, because ImportRow copies the row
                ' state and a copy taken after Delete would arrive already marked deleted. The
                ' handle rows(row) - row allows for earlier removals: with selected handles 2 and
                ' 5, the first pass reads handle 2, and once that row leaves the grid the original
                ' row 5 sits at handle 4, which is 5 - 1.
                ds1.Tables("DeletedItems").ImportRow(ds1.Tables("Outbox").Rows.Find(viewSent.GetRowCellValue(CInt(rows(row) - row), "EmailNo")))
                ds1.Tables("Outbox").Rows.Find(viewSent.GetRowCellValue(CInt(rows(row) - row), "EmailNo")).Delete()
                ' The grid row is removed by hand only while viewSent still shows more rows than
                ' Outbox holds, so a row the data binding has already dropped is not removed a
                ' second time.
                If viewSent.RowCount > ds1.Tables("Outbox").Rows.Count Then
                    viewSent.DeleteRow(rows(row) - row)
                End If
            Next
            ' AcceptChanges takes the deleted rows out of Outbox for good before the dataset is
            ' saved.
            ds1.Tables("Outbox").AcceptChanges()
            viewSent.RefreshData()
            ' The old file is deleted and the whole dataset, every folder table and not only
            ' Outbox, is written back to the account's Mail.xml.
            If fil.Exists Then fil.Delete()
            ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
            cmbOutbox_Click(Nothing, Nothing)
            ' The flag is reset after a delete succeeds, and also when an exception occurs.
            Delete = False
        Catch ex As Exception
            Delete = False
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            ' optimizeMemory runs after both a completed delete and a failed one.
            optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Lays out the outbox grid: internal columns such as Path, Body, MailStatus and EmailNo are
    ''' hidden by setting VisibleIndex to -1, the attachment flag column becomes a narrow
    ''' header-image column, and Subject and To get fixed widths. Columns that may be absent are
    ''' checked with Contains first; the others are used directly, so if one is missing the
    ''' exception is swallowed and every setting after it is skipped.
    ''' </summary>
    Private Sub OutboxVisibility()
        Try
            viewSent.OptionsView.ColumnAutoWidth = True
            viewSent.BestFitColumns()
            If viewSent.Columns.Contains(viewSent.Columns("Path")) Then viewSent.Columns("Path").VisibleIndex = -1
            viewSent.Columns("Body").VisibleIndex = -1
            viewSent.Columns("MailStatus").VisibleIndex = -1
            viewSent.Columns("Flag").VisibleIndex = -1
            viewSent.Columns("From").VisibleIndex = -1
            If viewSent.Columns.Contains(viewSent.Columns("Attachment")) Then viewSent.Columns("Attachment").VisibleIndex = -1
            If viewSent.Columns.Contains(viewSent.Columns("AttachmentRename")) Then viewSent.Columns("AttachmentRename").VisibleIndex = -1
            If viewSent.Columns.Contains(viewSent.Columns("EmailNo")) Then viewSent.Columns("EmailNo").VisibleIndex = -1
            If viewSent.Columns.Contains(viewSent.Columns("Bcc")) Then viewSent.Columns("Bcc").VisibleIndex = -1
            If viewSent.Columns.Contains(viewSent.Columns("Cc")) Then viewSent.Columns("Cc").VisibleIndex = -1
            viewSent.Columns("Time").Caption = "Date"
            viewSent.Columns(0).Caption = ""
            If viewSent.Columns.Contains(viewSent.Columns("AttachFlag")) Then
                viewSent.Columns("AttachFlag").Caption = ""
                viewSent.Columns("AttachFlag").ImageIndex = 2
                viewSent.Columns("AttachFlag").ImageAlignment = StringAlignment.Center
                viewSent.Columns("AttachFlag").Width = 28
            End If
            viewSent.Columns("Subject").Width = 181
            viewSent.Columns("To").Width = 281
        Catch ex As Exception
        Finally
            optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Lays out the sent items grid much like the outbox, except that the first column itself
    ''' becomes the narrow image column and Subject is wider. As there, a missing unguarded column
    ''' silently stops the remaining settings.
    ''' </summary>
    Private Sub SentitemsVisibility()
        Try
            viewSentItems.OptionsView.ColumnAutoWidth = True
            viewSentItems.BestFitColumns()
            If viewSentItems.Columns.Contains(viewSentItems.Columns("Body")) Then viewSentItems.Columns("Body").VisibleIndex = -1
            viewSentItems.Columns("MailStatus").VisibleIndex = -1
            viewSentItems.Columns("Path").VisibleIndex = -1
            viewSentItems.Columns("Flag").VisibleIndex = -1
            viewSentItems.Columns("From").VisibleIndex = -1
            If viewSentItems.Columns.Contains(viewSentItems.Columns("Attachment")) Then viewSentItems.Columns("Attachment").VisibleIndex = -1
            viewSentItems.Columns("Time").Caption = "Date"
            If viewSentItems.Columns.Contains(viewSentItems.Columns("AttachmentRename")) Then viewSentItems.Columns("AttachmentRename").VisibleIndex = -1
            If viewSentItems.Columns.Contains(viewSentItems.Columns("EmailNo")) Then viewSentItems.Columns("EmailNo").VisibleIndex = -1
            viewSentItems.Columns(0).Caption = ""
            viewSentItems.Columns(0).Width = 28
            viewSentItems.Columns(0).ImageIndex = 2
            viewSentItems.Columns(0).ImageAlignment = StringAlignment.Center
            viewSentItems.Columns("Subject").Width = 281
            viewSentItems.Columns("To").Width = 281
        Catch ex As Exception
        Finally
            optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Lays out the inbox grid: To is hidden, Time is captioned Received Date, and the first two
    ''' columns become narrow header-image columns using images 0 and 2. Unlike the other layout
    ''' methods it does not call optimizeMemory.
    ''' </summary>
    Private Sub InboxVisibility()
        Try
            viewInbox.OptionsView.ColumnAutoWidth = True
            viewInbox.BestFitColumns()
            viewInbox.Columns("To").VisibleIndex = -1
            viewInbox.Columns("Body").VisibleIndex = -1
            viewInbox.Columns("MailStatus").VisibleIndex = -1
            viewInbox.Columns("Path").VisibleIndex = -1
            If viewInbox.Columns.Contains(viewInbox.Columns("EmailNo")) Then viewInbox.Columns("EmailNo").VisibleIndex = -1
            If viewInbox.Columns.Contains(viewInbox.Columns("AttachmentRename")) Then viewInbox.Columns("AttachmentRename").VisibleIndex = -1
            If viewInbox.Columns.Contains(viewInbox.Columns("Cc")) Then viewInbox.Columns("Cc").VisibleIndex = -1
            If viewInbox.Columns.Contains(viewInbox.Columns("Bcc")) Then viewInbox.Columns("Bcc").VisibleIndex = -1
            viewInbox.Columns("Subject").Width = 281
            viewInbox.Columns("Attachment").VisibleIndex = -1
            viewInbox.Columns("From").Width = 281
            viewInbox.Columns(0).Width = 28
            viewInbox.Columns(0).Caption = ""
            viewInbox.Columns("Time").Caption = "Received Date"
            ' Descending sort on Time puts the newest received mail at the top.
            viewInbox.Columns("Time").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
            viewInbox.Columns(0).ImageIndex = 0
            viewInbox.Columns(0).ImageAlignment = StringAlignment.Center
            viewInbox.Columns(1).Caption = ""
            viewInbox.Columns(1).ImageIndex = 2
            viewInbox.Columns(1).ImageAlignment = StringAlignment.Center
            viewInbox.Columns(1).Width = 28
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lays out the deleted items grid, which keeps From, To and Subject all visible because the
    ''' empty-folder handler moves inbox, outbox and sent rows into this one table; Time is hidden
    ''' when present.
    ''' </summary>
    Private Sub DeletedItemsVisibility()
        Try
            viewDeletedItems.OptionsView.ColumnAutoWidth = True
            viewDeletedItems.BestFitColumns()
            viewDeletedItems.Columns("Body").VisibleIndex = -1
            viewDeletedItems.Columns("Path").VisibleIndex = -1
            viewDeletedItems.Columns("Flag").VisibleIndex = -1
            viewDeletedItems.Columns("Attachment").VisibleIndex = -1
            viewDeletedItems.Columns("Subject").Width = 281
            viewDeletedItems.Columns("From").Width = 281
            viewDeletedItems.Columns("To").Width = 281
            viewDeletedItems.Columns("MailStatus").VisibleIndex = -1
            If viewDeletedItems.Columns.Contains(viewDeletedItems.Columns("AttachmentRename")) Then viewDeletedItems.Columns("AttachmentRename").VisibleIndex = -1
            If viewDeletedItems.Columns.Contains(viewDeletedItems.Columns("EmailNo")) Then viewDeletedItems.Columns("EmailNo").VisibleIndex = -1
            If viewDeletedItems.Columns.Contains(viewDeletedItems.Columns("Cc")) Then viewDeletedItems.Columns("Cc").VisibleIndex = -1
            If viewDeletedItems.Columns.Contains(viewDeletedItems.Columns("Bcc")) Then viewDeletedItems.Columns("Bcc").VisibleIndex = -1
            If viewDeletedItems.Columns.Contains(viewDeletedItems.Columns("AttachFlag")) Then
                viewDeletedItems.Columns("AttachFlag").Caption = ""
                viewDeletedItems.Columns("AttachFlag").Width = 28
                viewDeletedItems.Columns("AttachFlag").ImageIndex = 2
                viewDeletedItems.Columns("AttachFlag").ImageAlignment = StringAlignment.Center
            End If
            If viewDeletedItems.Columns.Contains(viewDeletedItems.Columns("Time")) Then viewDeletedItems.Columns("Time").VisibleIndex = -1
        Catch ex As Exception
        Finally
            optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Empties the folder of the current tab after a Yes to the confirmation, whose default button
    ''' is No. On the deleted items tab (6) rows are removed for good; on the inbox (4), outbox (3)
    ''' and sent items (5) tabs each row is first copied into DeletedItems. Attachment files on disk
    ''' are left alone here, unlike in viewSent_KeyDown. Only the matching branch saves and exits;
    ''' an empty table falls through the other checks without saving, and exceptions are swallowed.
    ''' </summary>
    Private Sub BarEmailManager1_Email_barDeleteAll(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barManagerDeleteItems.Email_barDeleteAll
        If MyCon.InformationMessage("Are you sure to Empty Deleted Item?", MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Try
                If xtratabMailManagement.SelectedTabPageIndex = 6 Then
                    ds1 = DeletedItemsCrateTable(ds1)
                    Dim fil1 As New IO.FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                    If ds1.Tables("DeletedItems").Rows.Count > 0 Then
                        Dim iUpperDeletedItemTable As Integer = ds1.Tables("DeletedItems").Rows.Count - 1
                        For innerDeletedItemtable As Integer = 0 To iUpperDeletedItemTable
                            ' Rows are visited from the last index down, so removing one never
                            ' shifts the index of a row not yet visited: with three rows the loop
                            ' deletes indices 2, 1 and then 0.
                            ds1.Tables("DeletedItems").Rows(iUpperDeletedItemTable - innerDeletedItemtable).Delete()
                        Next
                        ' AcceptChanges commits the deletions so the saved Mail.xml no longer
                        ' holds these rows.
                        ds1.Tables("DeletedItems").AcceptChanges()
                        If fil1.Exists Then fil1.Delete()
                        ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                        cmdDeletedItems_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                End If
                If xtratabMailManagement.SelectedTabPageIndex = 4 Then
                    ds1 = InboxCrateTable(ds1)
                    ds1 = DeletedItemsCrateTable(ds1)
                    If ds1.Tables("Inbox").Rows.Count > 0 Then
                        Dim iUpperinBOXTable As Integer = ds1.Tables("Inbox").Rows.Count - 1
                        For innerDeletedItemtable As Integer = 0 To iUpperinBOXTable
                            ' ImportRow comes before Delete so the copy in DeletedItems keeps the
                            ' row's current state rather than a deleted one.
                            ds1.Tables("DeletedItems").ImportRow(ds1.Tables("Inbox").Rows(iUpperinBOXTable - innerDeletedItemtable))
                            ds1.Tables("Inbox").Rows(iUpperinBOXTable - innerDeletedItemtable).Delete()
                        Next
                        ds1.Tables("Inbox").AcceptChanges()
                        Dim fil1 As New IO.FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                        If fil1.Exists Then fil1.Delete()
                        ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                        cmdInbox_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                End If
                ' Same move as the inbox branch, applied to the Outbox table and followed by the
                ' outbox refresh.
                If xtratabMailManagement.SelectedTabPageIndex = 3 Then
                    ds1 = OutboxCrateTable(ds1)
                    ds1 = DeletedItemsCrateTable(ds1)
                    If ds1.Tables("Outbox").Rows.Count > 0 Then
                        Dim iUpperinBOXTable As Integer = ds1.Tables("Outbox").Rows.Count - 1
                        For innerDeletedItemtable As Integer = 0 To iUpperinBOXTable
                            ds1.Tables("DeletedItems").ImportRow(ds1.Tables("Outbox").Rows(iUpperinBOXTable - innerDeletedItemtable))
                            ds1.Tables("Outbox").Rows(iUpperinBOXTable - innerDeletedItemtable).Delete()
                        Next
                        ds1.Tables("Outbox").AcceptChanges()
                        Dim fil1 As New IO.FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                        If fil1.Exists Then fil1.Delete()
                        ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                        cmbOutbox_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                End If
                ' Sent mail lives in the table named SentItem and is refreshed through
                ' cmdSentItems_Click once the move is saved.
                If xtratabMailManagement.SelectedTabPageIndex = 5 Then
                    ds1 = DeletedItemsCrateTable(ds1)
                    ds1 = SentItemsCrateTable(ds1)
                    If ds1.Tables("SentItem").Rows.Count > 0 Then
                        Dim iUpperSentItemsTable As Integer = ds1.Tables("SentItem").Rows.Count - 1
                        For innerDeletedItemtable As Integer = 0 To iUpperSentItemsTable
                            ds1.Tables("DeletedItems").ImportRow(ds1.Tables("SentItem").Rows(iUpperSentItemsTable - innerDeletedItemtable))
                            ds1.Tables("SentItem").Rows(iUpperSentItemsTable - innerDeletedItemtable).Delete()
                        Next
                        ds1.Tables("SentItem").AcceptChanges()


                        Dim fil1 As New IO.FileInfo(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                        If fil1.Exists Then fil1.Delete()
                        ds1.WriteXml(Application.StartupPath & "\Data\" & emailUid.Trim & "\Mail.xml")
                        cmdSentItems_Click(Nothing, Nothing)
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
            Finally
                optimizeMemory()
            End Try
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Each navigation link selects its tab and keeps the link highlight in step: link 0 shows tab
    ''' 2, link 1 tab 3 and link 2 tab 4.
    ''' </summary>
    Private Sub navBarItem1_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navBarItem1.LinkClicked
        xtratabMailManagement.SelectedTabPageIndex = 2
        navBarControl1.Groups(0).SelectedLinkIndex = 0
    End Sub
    Private Sub navBarItem2_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navBarItem2.LinkClicked
        Try
            xtratabMailManagement.SelectedTabPageIndex = 3
            navBarControl1.Groups(0).SelectedLinkIndex = 1
        Catch ex As Exception
        End Try
    End Sub
    Private Sub navBarItem3_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navBarItem3.LinkClicked
        xtratabMailManagement.SelectedTabPageIndex = 4
        navBarControl1.Groups(0).SelectedLinkIndex = 2
    End Sub
    Private Sub navBarItem4_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navBarItem4.LinkClicked
        xtratabMailManagement.SelectedTabPageIndex = 5
    End Sub

    ''' <summary>
    ''' Shared by five toolbars; disables the main form while Connected() runs and re-enables it
    ''' whether the check fails, passes or throws.
    ''' </summary>
    Private Sub BarEmailManager1_Email_barReceived(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEmailManager1.Email_barReceived, barManagerOutbox.Email_barReceived, barManagerSentItems.Email_barReceived, barManagerDeleteItems.Email_barReceived, BarEmailManager3.Email_barReceived
        Try
            Mainfrm.Enabled = False
            If Not Connected() Then
                Mainfrm.Enabled = True
                Exit Sub
            End If
            Mainfrm.Enabled = True
        Catch ex As Exception
            Mainfrm.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Same send path as the send and receive button and shared by the same five toolbars, but an
    ''' empty outbox returns before the main form is disabled, and an exception only re-enables and
    ''' activates Mainfrm without showing a message.
    ''' </summary>
    Private Sub BarEmailManager1_Email_barSendAll(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEmailManager1.Email_barSendAll, barManagerOutbox.Email_barSendAll, barManagerSentItems.Email_barSendAll, barManagerDeleteItems.Email_barSendAll, BarEmailManager3.Email_barSendAll
        Try
            If viewSent.RowCount <= 0 Then
                Exit Sub
            End If
            xtratabMailManagement.SelectedTabPageIndex = 3
            navBarControl1.Groups(0).SelectedLinkIndex = 1
            Mainfrm.Enabled = False
            SendOutboxMail()
            Mainfrm.Enabled = True
        Catch ex As Exception
            Mainfrm.Enabled = True
            Mainfrm.Activate()
        End Try
    End Sub
End Class
