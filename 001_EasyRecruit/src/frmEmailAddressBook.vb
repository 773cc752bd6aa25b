''' <summary>
''' Shows the contact master table in a grid so the user can browse contacts or pick email
''' recipients, and it also lets them add, edit, delete and print contacts. The mode string passed
''' to the constructor drives everything: "View" hides the To/Cc/Bcc tick columns and turns the
''' Email column into a link that opens a mail form; "tCompany" shows only Other contacts with a
''' single To column and returns their CID values; any other mode returns email addresses.
''' LoadContacts builds the query from the category check boxes and rebinds the grid. The add, edit,
''' delete, reset and category handlers all call it again to refresh. cmdOK_Click walks the grid
''' rows and writes the picked values into the shared QueryString, QueryString1 and QueryString2
''' globals. The Load handler empties those globals first, so closing with Cancel leaves them empty.
''' </summary>
Public Class frmEmailAddressBook
    Dim tMode As String
    Public Sub New(Optional ByVal mod1 As String = "View")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Security setup runs right after the designer controls exist and before the mode is
        ' stored or the grid is styled.
        IntializeSecurity(Me, False, "")
        ' Add any initialization after the InitializeComponent() call.
        Me.tMode = mod1
        ' Grid options are applied once here, before any data is bound; LoadContacts later
        ' rebuilds the columns on every reload.
        GridPropery(Me.viewAddressBook)

        SetGridColors(Me.viewAddressBook)
    End Sub

#Region "Variables"

    ''' <summary>
    ''' Holds the sender address read from EmailSetting when the form loads; the form does not load
    ''' contacts if that value is empty.
    ''' </summary>
    Dim emailUid As String
    Dim dsTmp As New DataSet
    ''' <summary>
    ''' Shared data set with an "Address" table for the grid and, after printing, a "Header" table
    ''' for the report; the print report binds to this same instance.
    ''' </summary>
    Dim ds As New DataSet
    Dim tbl As New DataTable("Address")
    Dim row As DataRow
    Dim CID As Double, Mode As String
    ''' <summary>
    ''' Set by MouseUp only when the last release was over a row cell or row indicator, so a
    ''' double-click elsewhere on the grid does not open the editor.
    ''' </summary>
    Dim EditOpen As Boolean
#End Region

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Locks the grid against moving, filtering and grouping columns while still allowing sort, and
    ''' hides the group panel, filter panel, detail buttons and row indicator.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        With GView
            .OptionsCustomization.AllowColumnMoving = False
            .OptionsCustomization.AllowFilter = False
            .OptionsCustomization.AllowGroup = False
            .OptionsCustomization.AllowSort = True
            .OptionsSelection.EnableAppearanceFocusedCell = False
            .OptionsView.ShowDetailButtons = False
            .OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
            .OptionsView.ShowGroupPanel = False
            .OptionsView.ShowIndicator = False
        End With
    End Sub
#End Region

#Region " User Defined "

    ''' <summary>
    ''' Rebuilds the "Address" table from the category check boxes and then reconfigures every
    ''' column, because PopulateColumns recreates them on each call. Errors are shown in a message
    ''' box instead of being thrown, so callers go on as if the reload worked.
    ''' </summary>
    Public Sub LoadContacts()
        Try
            Dim strCondition As String = ""
            ' In company mode the filter is forced to Other contacts only and all four category
            ' boxes are disabled, so the user cannot widen it.
            If (tMode = "tCompany") Then
                chkOther.Checked = True
                chkAll.Checked = False
                chkCandidates.Checked = False
                chkClient.Checked = False
                chkAll.Enabled = False
                chkCandidates.Enabled = False
                chkClient.Enabled = False
                chkOther.Enabled = False
            End If

            ' Category flags map as Client = 0, Other = 1, Candidates = 2. If All is ticked, or
            ' all three or none of the categories are ticked, no WHERE clause is added and every
            ' contact loads. For example, Client and Candidates ticked with Other clear gives
            ' "Where CM.CFLAG = 2 Or CM.CFLAG = 0".
            If chkAll.Checked Then
            ElseIf chkOther.Checked And chkCandidates.Checked And chkClient.Checked Then
                ' Setting chkAll here fires its CheckStateChanged handler, which clears the three
                ' category boxes and calls LoadContacts again.
                chkAll.Checked = True
            ElseIf chkOther.Checked = False And chkCandidates.Checked = False And chkClient.Checked = False Then
                chkAll.Checked = True
            ElseIf chkOther.Checked And chkClient.Checked = False And chkCandidates.Checked = False Then
                strCondition = " Where CM.CFLAG = 1"
            ElseIf chkClient.Checked And chkOther.Checked = False And chkCandidates.Checked = False Then
                strCondition = " Where CM.CFLAG = 0"
            ElseIf chkCandidates.Checked And chkClient.Checked = False And chkOther.Checked = False Then
                strCondition = "Where CM.CFLAG = 2"
            ElseIf chkOther.Checked And chkClient.Checked And chkCandidates.Checked = False Then
                strCondition = "Where CM.CFLAG = 0 Or CM.CFLAG = 1 "
            ElseIf chkOther.Checked And chkCandidates.Checked And chkClient.Checked = False Then
                strCondition = "Where CM.CFLAG = 1 Or CM.CFLAG = 2 "
            ElseIf chkClient.Checked And chkCandidates.Checked And chkOther.Checked = False Then
                strCondition = "Where CM.CFLAG = 2 Or CM.CFLAG = 0 "
            End If


            ' The old rows are cleared first so that FillDataset refills the table instead of
            ' adding to it.
            If ds.Tables.Contains("Address") Then ds.Tables("Address").Clear()
            ' The three leading zero columns are the per-row To/Cc/Bcc tick values. The client
            ' join also tests CFLAG = 0 in its ON clause, so only client contacts get a ClName and
            ' the rest get null while still being listed. strCondition follows the join directly,
            ' which is why it must either begin with WHERE or be empty.
            Dim str As String = "SELECT 0 as To1  ,0 as Cc ,0 as Bcc ,CM.CID, CM.REFID, CM.FNAME, CM.LNAME, CM.DNAME," _
                            & " CM.EMAIL, CM.CONTACTNO,CM.MOBILE, CL.ClName As ClName ," _
                            & " CM.CFLAG  FROM CONTACTMASTER CM" _
                            & " LEFT OUTER JOIN CLIENT CL" _
                            & " ON CM.REFID = CL.ClCode And CM.CFLAG = 0  " _
                            & strCondition & " " _
                            & " Order By CM.FNAME"
            MyCon.FillDataset(ds, str, "Address")
            Me.grdAddressBook.DataSource = ds.Tables("Address")
            Me.viewAddressBook.PopulateColumns(ds.Tables("Address"))

            viewAddressBook.OptionsBehavior.Editable = True
            ' The tick columns use check-box editors, and chk_QueryCheckStateByValue turns their
            ' 0/1 values into check states.
            viewAddressBook.Columns("To1".ToUpper).ColumnEdit = RepositoryItemCheckEdit1
            viewAddressBook.Columns("To1".ToUpper).Width = 20
            viewAddressBook.Columns("To1".ToUpper).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            viewAddressBook.Columns("To1".ToUpper).Caption = ""
            viewAddressBook.Columns("Cc".ToUpper).ColumnEdit = RepositoryItemCheckEdit2
            viewAddressBook.Columns("Cc".ToUpper).Width = 20
            viewAddressBook.Columns("Cc".ToUpper).Caption = ""
            viewAddressBook.Columns("Bcc".ToUpper).ColumnEdit = RepositoryItemCheckEdit3
            viewAddressBook.Columns("Bcc".ToUpper).Width = 20
            viewAddressBook.Columns("Bcc".ToUpper).Caption = ""

            ' The first three columns are the To, Cc and Bcc ticks, and they are the only ones
            ' left editable; the descriptive columns below are set read-only one by one.
            viewAddressBook.Columns(0).OptionsColumn.AllowEdit = True
            viewAddressBook.Columns(1).OptionsColumn.AllowEdit = True
            viewAddressBook.Columns(2).OptionsColumn.AllowEdit = True

            viewAddressBook.Columns("To1".ToUpper).OptionsFilter.AllowAutoFilter = False
            viewAddressBook.Columns("Cc".ToUpper).OptionsFilter.AllowAutoFilter = False
            viewAddressBook.Columns("Bcc".ToUpper).OptionsFilter.AllowAutoFilter = False
            ' The key and flag columns are hidden from view but stay in the row data, because
            ' edit, delete and cmdOK_Click read CID, REFID and CFLAG from the focused row.
            viewAddressBook.Columns("CID").VisibleIndex = -1
            viewAddressBook.Columns("REFID").VisibleIndex = -1
            viewAddressBook.Columns("CFLAG").VisibleIndex = -1
            ' The FNAME, LNAME and DNAME fields are captioned Name, Job Title and Department; the
            ' print report uses the same fields for its name, job title and department labels.
            viewAddressBook.Columns("FName".ToUpper).Caption = "Name"
            viewAddressBook.Columns("FName".ToUpper).OptionsColumn.AllowEdit = False
            viewAddressBook.Columns("LName".ToUpper).Caption = "Job Title"
            viewAddressBook.Columns("LName".ToUpper).OptionsColumn.AllowEdit = False
            viewAddressBook.Columns("DNAME".ToUpper).Caption = "Department"
            viewAddressBook.Columns("DNAME".ToUpper).OptionsColumn.AllowEdit = False
            viewAddressBook.Columns("EMAIL".ToUpper).Caption = "Email"
            ' Only in View mode is the Email cell shown with the hyperlink editor; MouseUp then
            ' opens the mail form when that column is clicked.
            If tMode = "View" Then viewAddressBook.Columns("EMAIL".ToUpper).ColumnEdit = hlmail
            viewAddressBook.Columns("EMAIL").OptionsColumn.AllowEdit = False
            viewAddressBook.Columns("CONTACTNO".ToUpper).Caption = "Phone"
            viewAddressBook.Columns("CONTACTNO").OptionsColumn.AllowEdit = False
            viewAddressBook.Columns("MOBILE".ToUpper).Caption = "Mobile"
            viewAddressBook.Columns("MOBILE").OptionsColumn.AllowEdit = False
            viewAddressBook.Columns("CLNAME").Caption = "Client Name"
            viewAddressBook.Columns("CLNAME").OptionsColumn.AllowEdit = False
            ' View mode is read-only browsing, so all three selection columns and their select-all
            ' boxes are hidden.
            If tMode = "View" Then
                viewAddressBook.Columns("To1".ToUpper).VisibleIndex = -1
                viewAddressBook.Columns("Cc".ToUpper).VisibleIndex = -1
                viewAddressBook.Columns("Bcc".ToUpper).VisibleIndex = -1
                chkTo.Visible = False
                chkBcc.Visible = False
                chkCc.Visible = False

            ElseIf tMode = "tCompany" Then
                viewAddressBook.Columns("Cc".ToUpper).VisibleIndex = -1
                viewAddressBook.Columns("Bcc".ToUpper).VisibleIndex = -1
                chkBcc.Visible = False
                chkCc.Visible = False
                viewAddressBook.Columns("CLNAME").VisibleIndex = -1
            End If
            ' RowCount counts the rows the grid currently shows, so this total follows any active
            ' filter.
            lblTotal.Text = "Total Contacts: " & Me.viewAddressBook.RowCount
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the three result globals before anything else, so a caller that reads them after
    ''' Cancel gets empty strings. If no sender address is configured it shows a message and returns
    ''' early, leaving the grid empty.
    ''' </summary>
    Private Sub frmEmailAddressBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()
        QueryString = ""
        QueryString1 = ""
        QueryString2 = ""
        optimizeMemory()
        Dim emailStr As String = ""
        emailStr = "Select EMAIL from EmailSetting"
        ' Prefixing the scalar with "" forces a string comparison; the query runs a second time to
        ' store the value.
        If "" & MyCon.ExecuteScalar(emailStr) = "" Then
            MyCon.InformationMessage(Message("A11"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        Else : Me.emailUid = "" & MyCon.ExecuteScalar(emailStr)
        End If
        LoadContacts()
        cmdOK.Visible = True
        cmdCancel.Visible = True
        ' This runs after the first LoadContacts; if chkAll was not already ticked, its handler
        ' clears the three category boxes and loads again with no filter.
        chkAll.Checked = True
        ' Places the total label at a fixed offset from the form's left edge.
        Me.lblTotal.Left = Me.Left + 800
    End Sub
    ''' <summary>
    ''' Shared by all three tick editors. It maps the stored value text to a check state: "True",
    ''' "Yes" or "1" are checked, "False", "No" or "0" are unchecked, and anything else shows as
    ''' indeterminate. A null value is left to the editor's default handling.
    ''' </summary>
    Private Sub chk_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles RepositoryItemCheckEdit1.QueryCheckStateByValue, RepositoryItemCheckEdit2.QueryCheckStateByValue, RepositoryItemCheckEdit3.QueryCheckStateByValue
        If e.Value Is Nothing Then Return
        Dim CurValue As String = e.Value.ToString()
        Select Case CurValue
            Case "True", "Yes", "1"
                e.CheckState = CheckState.Checked
            Case "False", "No", "0"
                e.CheckState = CheckState.Unchecked
            Case Else
                e.CheckState = CheckState.Indeterminate
        End Select
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Resets each editor directly inside the given group by matching its exact runtime type name,
    ''' so a subclass of these editors is skipped. Text editors are emptied, combos lose their
    ''' selection, check boxes are unticked, dates become today and list boxes are emptied.
    ''' </summary>
    Private Sub ClearInGroup(ByVal grb As DevExpress.XtraEditors.GroupControl)
        Dim control As Windows.Forms.Control
        For Each control In grb.Controls
            If control.GetType.ToString = "DevExpress.XtraEditors.TextEdit" Then
                CType(control, DevExpress.XtraEditors.TextEdit).Text = ""
            ElseIf control.GetType.ToString = "DevExpress.XtraEditors.MemoEdit" Then
                CType(control, DevExpress.XtraEditors.MemoEdit).Text = ""
            ElseIf control.GetType.ToString = "DevExpress.XtraEditors.ComboBoxEdit" Then
                CType(control, DevExpress.XtraEditors.ComboBoxEdit).SelectedIndex = -1
            ElseIf control.GetType.ToString = "DevExpress.XtraEditors.CheckEdit" Then
                CType(control, DevExpress.XtraEditors.CheckEdit).CheckState = 0
            ElseIf control.GetType.ToString = "DevExpress.XtraEditors.DateEdit" Then
                CType(control, DevExpress.XtraEditors.DateEdit).EditValue = Now.Date
            ElseIf control.GetType.ToString = "DevExpress.XtraEditors.ListBoxControl" Then
                CType(control, DevExpress.XtraEditors.ListBoxControl).Items.Clear()
            End If
        Next
    End Sub
    Private Sub viewAddressBook_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewAddressBook.CellValueChanging
        Try
            If e.Column.Caption.ToUpper = "TO" Or e.Column.Caption.ToUpper = "CC" Or e.Column.Caption.ToUpper = "BCC" Then
                ' Flips the focused row's value between 1 and 0 and then returns, so the second
                ' test cannot undo the first flip.
                If Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, e.Column) = 1 Then
                    Me.viewAddressBook.SetRowCellValue(Me.viewAddressBook.FocusedRowHandle, e.Column, 0)
                    viewAddressBook.RefreshData()
                    Exit Sub
                End If
                If Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, e.Column) = 0 Then
                    Me.viewAddressBook.SetRowCellValue(Me.viewAddressBook.FocusedRowHandle, e.Column, 1)
                    viewAddressBook.RefreshData()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Walks every visible row and joins the values of ticked rows, each followed by ", ". For
    ''' example, To ticked on two rows with addresses x and y gives "x, y, " with the trailing
    ''' separator kept. Null cells are skipped and only a value of exactly 1 counts.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            Dim i As Integer

            Dim strTo As String = ""
            Dim strCc As String = ""
            Dim strBcc As String = ""
            For i = 0 To Me.viewAddressBook.RowCount - 1
                ' Company mode collects contact CIDs instead of addresses, and only from the To
                ' column, so QueryString1 and QueryString2 stay empty.
                If Me.tMode = "tCompany" Then
                    If IsDBNull(Me.viewAddressBook.GetRowCellValue(i, "To1".ToUpper)) Then
                    Else : If Me.viewAddressBook.GetRowCellValue(i, "To1".ToUpper) = 1 Then strTo = strTo & Me.viewAddressBook.GetRowCellValue(i, "CID".ToUpper) & ", "
                    End If
                Else
                    If IsDBNull(Me.viewAddressBook.GetRowCellValue(i, "To1".ToUpper)) Then
                    Else : If Me.viewAddressBook.GetRowCellValue(i, "To1".ToUpper) = 1 Then strTo = strTo & Me.viewAddressBook.GetRowCellValue(i, "Email".ToUpper) & ", "
                    End If
                    If IsDBNull(Me.viewAddressBook.GetRowCellValue(i, "Cc".ToUpper)) Then
                    Else : If Me.viewAddressBook.GetRowCellValue(i, "Cc".ToUpper) = 1 Then strCc = strCc & Me.viewAddressBook.GetRowCellValue(i, "Email".ToUpper) & ", "
                    End If
                    If IsDBNull(Me.viewAddressBook.GetRowCellValue(i, "Bcc".ToUpper)) Then
                    Else : If Me.viewAddressBook.GetRowCellValue(i, "Bcc".ToUpper) = 1 Then strBcc = strBcc & Me.viewAddressBook.GetRowCellValue(i, "Email".ToUpper) & ", "
                    End If
                End If
            Next

            ' The results go back through shared globals, not return values; the calling code
            ' reads them after the hosting form closes.
            QueryString = strTo
            QueryString1 = strCc
            QueryString2 = strBcc

            ' Closes the form that hosts this one, not this form alone.
            Me.ParentForm.Close()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the Client, Candidates and Other boxes together. If some but not all of them are
    ''' ticked, All is cleared so that the specific filter applies. The list is then reloaded for
    ''' every change, including changes made in code.
    ''' </summary>
    Private Sub chkAll_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClient.CheckStateChanged, chkCandidates.CheckStateChanged, chkOther.CheckStateChanged
        If chkCandidates.Checked And chkClient.Checked And chkOther.Checked Then
        Else
            If chkCandidates.Checked Or chkClient.Checked Or chkOther.Checked Then
                chkAll.Checked = False
            End If
        End If
        LoadContacts()
    End Sub

    Private Sub chkTo_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTo.CheckStateChanged
        ' CheckState 1 is Checked and 0 is Unchecked. Ticking the header box sets To on every
        ' visible row, and clearing it clears them; the indeterminate state changes nothing.
        If chkTo.CheckState = 1 Then
            Dim i As Integer
            For i = 0 To viewAddressBook.RowCount - 1
                viewAddressBook.SetRowCellValue(i, "To1".ToUpper, 1)
            Next
        ElseIf chkTo.CheckState = 0 Then
            Dim i As Integer
            For i = 0 To viewAddressBook.RowCount - 1
                viewAddressBook.SetRowCellValue(i, "To1".ToUpper, 0)
            Next
        End If
        viewAddressBook.RefreshData()
    End Sub

    Private Sub chkBcc_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBcc.CheckStateChanged
        ' Same select-all pattern as chkTo, applied to the Bcc column of every visible row.
        If chkBcc.CheckState = 1 Then
            Dim i As Integer
            For i = 0 To viewAddressBook.RowCount - 1
                viewAddressBook.SetRowCellValue(i, "Bcc".ToUpper, 1)
            Next
        ElseIf chkBcc.CheckState = 0 Then
            Dim i As Integer
            For i = 0 To viewAddressBook.RowCount - 1
                viewAddressBook.SetRowCellValue(i, "Bcc".ToUpper, 0)
            Next
        End If
        viewAddressBook.RefreshData()
    End Sub

    Private Sub chkCc_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCc.CheckStateChanged
        ' Same select-all pattern as chkTo, applied to the Cc column of every visible row.
        If chkCc.CheckState = 1 Then
            Dim i As Integer
            For i = 0 To viewAddressBook.RowCount - 1
                viewAddressBook.SetRowCellValue(i, "Cc".ToUpper, 1)
            Next
        ElseIf chkCc.CheckState = 0 Then
            Dim i As Integer
            For i = 0 To viewAddressBook.RowCount - 1
                viewAddressBook.SetRowCellValue(i, "Cc".ToUpper, 0)
            Next
        End If
        viewAddressBook.RefreshData()
    End Sub
    ''' <summary>
    ''' Opens the contact editor in new ("N") mode with zero reference and contact IDs. After OK it
    ''' reloads the list and moves focus to the new row using the editor's NewCID. In company mode
    ''' the editor gets "tCompany", otherwise "Other".
    ''' </summary>
    Private Sub cmdAdd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd.ItemClick
        Try


            If Me.tMode = "tCompany" Then
                Dim MyContact As New frmAddress("N", "tCompany", 0, 0)
                MyContact.Text = "New - Contact"
                If MyContact.ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadContacts()
                    SetCursorOnEditedRow(Me.viewAddressBook, "CID", MyContact.NewCID)
                End If
                MyContact.Dispose()
            Else
                Dim MyContact As New frmAddress("N", "Other", 0, 0)
                MyContact.Text = "New - Contact"
                If MyContact.ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadContacts()
                    SetCursorOnEditedRow(Me.viewAddressBook, "CID", MyContact.NewCID)
                End If
                MyContact.Dispose()
            End If
        Catch ex As Exception
            ' Hides any wait dialog that may still be open before the error message is shown.
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing when the grid is empty or the filter row has focus. Otherwise it picks the
    ''' editor kind from the focused row's CFLAG: 2 opens as "Candidate", 0 as "Client", and any
    ''' other value as "tCompany" or "Other" depending on the form mode. It passes REFID and CID and
    ''' refocuses the edited row after OK.
    ''' </summary>
    Private Sub cmdEdit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEdit.ItemClick
        If Me.viewAddressBook.RowCount = 0 Or viewAddressBook.IsFilterRow(viewAddressBook.FocusedRowHandle) Then Exit Sub
        Try
            If Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CFLAG") = 2 Then
                Dim MyContact As New frmAddress("E", "Candidate", Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "REFID"), Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID"))
                MyContact.Text = "Edit - Contact"
                If MyContact.ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadContacts()
                    SetCursorOnEditedRow(Me.viewAddressBook, "CID", MyContact.NewCID)
                End If
                MyContact.Dispose()
            ElseIf Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CFLAG") = 0 Then
                Dim MyContact As New frmAddress("E", "Client", Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "REFID"), Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID"))
                MyContact.Text = "Edit - Contact"
                If MyContact.ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadContacts()
                    SetCursorOnEditedRow(Me.viewAddressBook, "CID", MyContact.NewCID)
                End If
                MyContact.Dispose()
            Else
                If tMode = "tCompany" Then
                    Dim MyContact As New frmAddress("E", "tCompany", Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "REFID"), Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID"))
                    MyContact.Text = "Edit - Contact"
                    If MyContact.ShowDialog = Windows.Forms.DialogResult.OK Then
                        LoadContacts()
                        SetCursorOnEditedRow(Me.viewAddressBook, "CID", MyContact.NewCID)
                    End If
                    MyContact.Dispose()
                Else
                    Dim MyContact As New frmAddress("E", "Other", Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "REFID"), Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID"))

                    MyContact.Text = "Edit - Contact"
                    If MyContact.ShowDialog = Windows.Forms.DialogResult.OK Then
                        LoadContacts()
                        SetCursorOnEditedRow(Me.viewAddressBook, "CID", MyContact.NewCID)
                    End If
                    MyContact.Dispose()
                End If
            End If
        Catch ex As Exception
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Runs blocking checks in order and stops at the first one that matches. It refuses candidate
    ''' contacts and client contacts, contacts referenced by a vacancy with DFLAG = 1, and contacts
    ''' that signed a contract of a client with DFLAG = 1. Only after those checks does it ask for
    ''' confirmation. Val turns the CID cell into a number before it is joined into each query.
    ''' </summary>
    Private Sub cmdDel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDel.ItemClick
        If Me.viewAddressBook.RowCount = 0 Or viewAddressBook.IsFilterRow(viewAddressBook.FocusedRowHandle) Then Exit Sub
        Dim Cnt As Integer
        Dim str As String = "SELECT COUNT(CID) AS ID1 FROM CONTACTMASTER WHERE (CID = " & Val(Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID")) & ") AND (CFLAG = 2)"
        ' A count other than zero means the focused CID is stored as a candidate contact (CFLAG =
        ' 2).
        If MyCon.ExecuteScalar(str) <> 0 Then
            MyCon.InformationMessage(Message("A165"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        str = "SELECT COUNT(CID) AS ID1 FROM CONTACTMASTER WHERE (CID = " & Val(Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID")) & ") AND (CFLAG = 0)"
        If MyCon.ExecuteScalar(str) <> 0 Then
            MyCon.InformationMessage(Message("A118"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Looks for vacancies that name this contact as CONTACTID and have DFLAG = 1.
        str = "SELECT COUNT(CM.CID) AS ID1 FROM VACANCY MST INNER JOIN CONTACTMASTER CM ON MST.CONTACTID = CM.CID " _
                & " WHERE (CM.CID = " & Val(Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID")) & ") AND (MST.DFLAG = 1)"

        If MyCon.ExecuteScalar(str) <> 0 Then
            MyCon.InformationMessage(Message("A118"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Looks for client contracts where this contact is the signer (CONTRSIGN) and whose client
        ' has DFLAG = 1.
        str = "SELECT COUNT(CMS.CLCODE) AS Tot FROM CONTACTMASTER CNTM" _
                & " INNER JOIN CLIENT_CONTRACT CMS ON CNTM.CID = CMS.CONTRSIGN" _
                & " INNER JOIN  CLIENT CM ON CMS.CLCODE = CM.CLCODE" _
                & " WHERE (CNTM.CID = " & Val(Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID")) & ") AND (CM.DFLAG = 1)"
        If MyCon.ExecuteScalar(str) <> 0 Then
            MyCon.InformationMessage(Message("A118"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Application.DoEvents()
            Application.DoEvents()
            ' The target focus row is worked out before the delete and reload, because the focused
            ' handle is lost when the grid is rebound. For example, with focus on row 5 of several
            ' rows, focus returns to row 4.
            Cnt = IIf(Me.viewAddressBook.RowCount > 1, Me.viewAddressBook.FocusedRowHandle - 1, 0)
            MyCon.ExecuteNonQuery("DELETE FROM CONTACTMASTER WHERE(CID = " & Val(Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "CID")) & ")")
            LoadContacts()
            Me.viewAddressBook.FocusedRowHandle = Cnt
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens the editor on double-click only if the preceding mouse release landed on a row cell or
    ''' indicator.
    ''' </summary>
    Private Sub viewAddressBook_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewAddressBook.DoubleClick
        If EditOpen = True Then
            cmdEdit_ItemClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clears every category and select-all box and then reloads. Clearing chkAll also unbinds the
    ''' grid through its handler before LoadContacts runs.
    ''' </summary>
    Private Sub cmdReset_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdReset.ItemClick
        chkCandidates.Checked = False
        chkClient.Checked = False
        chkAll.Checked = False
        chkOther.Checked = False
        chkTo.Checked = False
        chkBcc.Checked = False
        chkCc.Checked = False
        LoadContacts()
    End Sub

    ''' <summary>
    ''' Closes the hosting form without touching the result globals, which Load already emptied.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.ParentForm.Close()
    End Sub

    ''' <summary>
    ''' Every error in this handler is swallowed so that a mouse release never raises a message.
    ''' </summary>
    Private Sub viewAddressBook_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewAddressBook.MouseUp
        Try
            ' Clicks past the top band of the grid toggle the focused row's To value when they
            ' land on a row cell or indicator, which makes a row click act as a tick.
            If e.X > 3 And e.Y > 42 Then
                Try
                    If viewAddressBook.IsFilterRow(viewAddressBook.FocusedRowHandle) Then Exit Sub
                    Dim DXMouseHitInfo As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
                    DXMouseHitInfo = Me.viewAddressBook.CalcHitInfo(New Point(e.X, e.Y))
                    If DXMouseHitInfo.HitTest.ToString = "RowCell" Or DXMouseHitInfo.HitTest.ToString = "RowIndicator" Then
                        If Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "TO1") = 1 Then
                            Me.viewAddressBook.SetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "TO1", 0)
                        Else : Me.viewAddressBook.SetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "TO1", 1)
                        End If
                        viewAddressBook.RefreshData()
                    End If
                Catch ex As Exception
                End Try
            End If
            ' EditOpen is reset on each release and set again only when the release is on a row,
            ' so double-click editing depends on this handler having run first.
            EditOpen = False
            Dim DXMouseHitInfo0 As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            DXMouseHitInfo0 = Me.viewAddressBook.CalcHitInfo(New Point(e.X, e.Y))
            If DXMouseHitInfo0.HitTest.ToString = "RowCell" Or DXMouseHitInfo0.HitTest.ToString = "RowIndicator" Then
                EditOpen = True
                ' The mail shortcut below runs only in View mode, with a real row selected and the
                ' filter row not focused.
                If viewAddressBook.RowCount < 0 Then Exit Sub
                If Me.tMode <> "View" Then Exit Sub
                If viewAddressBook.IsFilterRow(viewAddressBook.FocusedRowHandle) Or Me.viewAddressBook.SelectedRowsCount = 0 Then Exit Sub
                ' Clicking a non-blank Email cell opens the mail form for that address.
                If Me.viewAddressBook.FocusedColumn.Caption = "Email" And Trim(Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "EMAIL")) <> "" Then
                    Try
                        ' clcancont is set to False when the clicked address equals the shared
                        ' mail value after trimming, and to True otherwise.
                        If mail.Trim = Trim(Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "EMAIL")) Then
                            clcancont = False
                        Else
                            clcancont = True
                        End If
                        Dim MyInvoice As New frmSendMail("cand", Trim(Me.viewAddressBook.GetRowCellValue(Me.viewAddressBook.FocusedRowHandle, "EMAIL")))

                        ' The mail form is shown as a tab of the main form, not as a dialog.
                        Mainfrm.ShowControl(MyInvoice, "Simply Mail", Mainfrm.imgTabTitle.Images(5))
                    Catch ex As Exception
                        MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    End Try
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Binds the report's labels to fields of the same "Address" table the grid shows, then loads
    ''' the report header settings into a "Header" table in the same data set.
    ''' </summary>
    Private Sub cmdPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint.ItemClick
        If Me.viewAddressBook.RowCount <= 0 Then Exit Sub

        ' Creating the report.
        Dim report As rptContact = New rptContact()
        report.DataSource = ds
        report.DataMember = "Address"
        report.xrName.DataBindings.Add("Text", ds, "Address.FNAME")
        report.xrJobTitle.DataBindings.Add("Text", ds, "Address.LNAME")
        report.xrDept.DataBindings.Add("Text", ds, "Address.DNAME")
        report.xrEmail.DataBindings.Add("Text", ds, "Address.EMAIL")
        report.xrPhone.DataBindings.Add("Text", ds, "Address.CONTACTNO")
        report.xrMobile.DataBindings.Add("Text", ds, "Address.MOBILE")
        report.xrCompany.DataBindings.Add("Text", ds, "Address.ClName")
        ' The header table is cleared before it is refilled so rows do not build up across
        ' repeated prints.
        If ds.Tables.Contains("Header") Then
            ds.Tables("Header").Clear()
        End If
        MyCon.FillDataset(ds, "select * from reportheader", "Header")
        If ds.Tables("Header").Rows.Count > 0 Then
            ' FLAG decides the header: 0 hides both header panels, 1 shows the fixed panel with
            ' the IMGFIX image, and 2 shows the custom panel with the IMGCUSTOM image and two
            ' titles. Only the first header row is read.
            If ds.Tables("Header").Rows(0)("FLAG") = 0 Then
                report.xrPanCustom.Visible = False
                report.XrPanFix.Visible = False
            ElseIf ds.Tables("Header").Rows(0)("FLAG") = 1 Then
                report.xrPanCustom.Visible = False
                report.XrPanFix.Visible = True
                Dim Data() As Byte = CType(ds.Tables("Header").Rows(0)("IMGFIX"), Byte())
                Dim Ms As New System.IO.MemoryStream(Data)
                ' An empty byte array leaves the picture blank instead of decoding an image from
                ' an empty stream.
                If Data.Length = 0 Then
                    report.xrPicFix.Image = Nothing
                Else : report.xrPicFix.Image = System.Drawing.Image.FromStream(Ms)
                End If
            ElseIf ds.Tables("Header").Rows(0)("FLAG") = 2 Then
                report.xrPanCustom.Visible = True
                report.XrPanFix.Visible = False
                Dim Data() As Byte = CType(ds.Tables("Header").Rows(0)("IMGCUSTOM"), Byte())
                Dim Ms As New System.IO.MemoryStream(Data)
                If Data.Length = 0 Then
                    report.xrPicCustom.Image = Nothing
                Else : report.xrPicCustom.Image = System.Drawing.Image.FromStream(Ms)
                End If
                report.xrlblT1.Text = ds.Tables("Header").Rows(0)("TITLE1")
                report.xrlblT2.Text = ds.Tables("Header").Rows(0)("TITLE2")
            End If
        End If
        ' Errors while showing the preview are swallowed, so a failed preview closes quietly.
        Try
            report.ShowPreviewDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the total in step with the rows left after a column filter changes.
    ''' </summary>
    Private Sub viewAddressBook_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewAddressBook.ColumnFilterChanged
        lblTotal.Text = "Total Contacts: " & Me.viewAddressBook.RowCount
    End Sub

    Private Sub viewAddressBook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewAddressBook.Click

    End Sub

    ''' <summary>
    ''' Unticking All unbinds the grid, so the list and the total both go to no rows until a
    ''' category is chosen. Ticking All clears the three category boxes, and each of those changes
    ''' fires their own handler, before the full list is loaded.
    ''' </summary>
    Private Sub chkAll_CheckStateChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll.CheckStateChanged
        If chkAll.Checked = False Then
            Me.grdAddressBook.DataSource = Nothing
            viewAddressBook.RefreshData()
            lblTotal.Text = "Total Contacts: " & Me.viewAddressBook.RowCount
        Else
            chkClient.Checked = False
            chkOther.Checked = False
            chkCandidates.Checked = False
            Call LoadContacts()
        End If
    End Sub

    Private Sub viewAddressBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles viewAddressBook.KeyDown
        ' Key value 32 is Space. It toggles the focused row's To value unless the To column itself
        ' has focus. Negative row handles, such as the filter row, are skipped.
        If e.KeyValue = 32 Then
            If viewAddressBook.FocusedColumn Is viewAddressBook.Columns("TO1") Then Exit Sub
            If viewAddressBook.FocusedRowHandle < 0 Then Exit Sub
            If viewAddressBook.GetRowCellValue(viewAddressBook.FocusedRowHandle, "TO1") = 1 Then
                viewAddressBook.SetRowCellValue(viewAddressBook.FocusedRowHandle, "TO1", 0)
            Else
                viewAddressBook.SetRowCellValue(viewAddressBook.FocusedRowHandle, "TO1", 1)
            End If
            viewAddressBook.RefreshData()
        End If
        ' Enter in the grid confirms the selection the same way the OK button does.
        If e.KeyCode = 13 Then
            cmdOK_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub frmEmailAddressBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter anywhere on the form also runs the OK logic, which collects the ticks and closes
        ' the hosting form.
        If e.KeyCode = 13 Then cmdOK_Click(Nothing, Nothing)
    End Sub

    Private Sub lblTotal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTotal.Click

    End Sub
#End Region

End Class
